/*
 * Polls a Wii remote on a 25 ms dispatcher timer and turns its buttons into keystrokes sent to the
 * foreground window, or hands them to the zoom window while zooming. Connect creates and opens the
 * remote, enters the PPT state and starts the timer. Disconnect stops the timer before disposing
 * the remote. The same button and tray menu item switch between the two. On each tick CurrentState
 * picks the handler, and it falls back to PPT once the zoom window has closed. Minimizing hides
 * the window so only the tray icon remains, and Restore brings it back.
 */
using System;
using System.Windows;
using System.Windows.Controls;
namespace WiiPresenter
{
    /// <summary>
    /// Interaction logic for MainWindow.xaml
    /// </summary>
    public partial class MainWindow : Window
    {
        /// <summary>
        /// Null whenever no remote is connected; the connect toggle, the tick and Disconnect all
        /// test this to decide what to do.
        /// </summary>
        private WiimoteLib.Wiimote mWiimote;
        private SysTray mSysTray = new SysTray();
        private System.Windows.Threading.DispatcherTimer mTimer = new System.Windows.Threading.DispatcherTimer();

        private enum State
        {
            PPT,
            Zoom,
        }
        private State CurrentState;
        /// <summary>
        /// Set by the constructor so the tray icon's double-click can reach this window through
        /// CurrentWindow.
        /// </summary>
        private static MainWindow mCurrentWindow;
        public static MainWindow CurrentWindow
        {
            get { return mCurrentWindow; }
        }

        public MainWindow()
        {
            InitializeComponent();
            mCurrentWindow = this;

            mTimer.Tick += new EventHandler(mTimer_Tick);
            mTimer.Interval = new TimeSpan(0, 0, 0, 0, 25);
            this.StateChanged += new EventHandler(MainWindow_StateChanged);
            this.Closed += new EventHandler(MainWindow_Closed);
            butnConnect.Click += new System.Windows.RoutedEventHandler(butnConnect_Click);
            // The tray item shares the button's handler and passes null event args, which the
            // handler never reads.
            mSysTray.mitmConnect.Click += (sender, e) => butnConnect_Click(sender, null);
        }

        private void mTimer_Tick(object sender, EventArgs e)
        {
            if (mWiimote != null)
            {
                WiimoteLib.WiimoteState WiiState = mWiimote.WiimoteState;
                // Closing the zoom window clears ZoomWindow.CurrentWindow, so this check has to
                // run before the switch, or the Zoom case would call through null.
                if (CurrentState == State.Zoom)
                {
                    if (ZoomWindow.CurrentWindow == null)
                    {
                        SetState(State.PPT);
                    }
                }
                switch (CurrentState)
                {
                    case State.PPT:
                        {
                            HandlePPT(WiiState);
                            break;
                        }
                    case State.Zoom:
                        {
                            ZoomWindow.CurrentWindow.WiimoteStatus(WiiState);
                            break;
                        }
                }
            }
        }

        private void MainWindow_Closed(object sender, EventArgs e)
        {
            Disconnect();
            mSysTray.Dispose();
        }

        private void PushKeys(string aKeys)
        {
            // SendWait takes SendKeys syntax, so "+{F5}" is Shift+F5 and "{Left}" an arrow key,
            // and it blocks the tick until the target window has processed the keys.
            System.Windows.Forms.SendKeys.SendWait(aKeys);
        }
        private void MainWindow_StateChanged(object sender, EventArgs e)
        {
            if (WindowState == WindowState.Minimized)
            {
                // Hiding on minimize leaves the tray icon as the only way back, through Restore.
                Hide();
            }
        }

        public void Restore()
        {
            Show();
            WindowState = WindowState.Normal;
        }

        private void Connect()
        {
            mWiimote = new WiimoteLib.Wiimote();
            // The alternate write method is read only here, before Connect, which is why the
            // checkbox is disabled for as long as a remote is connected.
            mWiimote.AltWriteMethod = chckUseAlternateWriteMethod.IsChecked.Value;
            try
            {
                mWiimote.Connect();
            }
            catch (Exception ex)
            {
                // With no remote the field is cleared again, so the button still offers Connect.
                mWiimote.Dispose();
                mWiimote = null;
                MessageBox.Show(ex.Message, Title);
                return;
            }
            butnConnect.Content = mSysTray.mitmConnect.Text = "Disconnect";
            chckUseAlternateWriteMethod.IsEnabled = false;
            SetState(State.PPT);
            mTimer.Start();
        }

        private void Disconnect()
        {
            if (mWiimote != null)
            {
                // The timer stops first so that no tick reads the remote after it has been
                // disposed.
                mTimer.Stop();
                mWiimote.Dispose();
                mWiimote = null;
                butnConnect.Content = mSysTray.mitmConnect.Text = "Connect";
                chckUseAlternateWriteMethod.IsEnabled = true;
            }
        }

        private void butnConnect_Click(object sender, RoutedEventArgs e)
        {
            if (mWiimote == null)
            {
                Connect();
            }
            else
            {
                Disconnect();
            }
        }

        /// <summary>
        /// Needs a connected remote. The rumble pulse blocks the UI thread for 50 ms. LED 1 marks
        /// PPT and LED 2 marks Zoom.
        /// </summary>
        private void SetState(State aNewState)
        {
            CurrentState = aNewState;
            mWiimote.SetRumble(true);
            System.Threading.Thread.Sleep(50);
            mWiimote.SetRumble(false);
            switch (CurrentState)
            {
                case State.PPT:
                    mWiimote.SetLEDs(true, false, false, false);
                    break;
                case State.Zoom:
                    mWiimote.SetLEDs(false, true, false, false);
                    break;
            }
        }

        /// <summary>
        /// When true, the next Home press sends Shift+F5 to start the show; when false, it sends
        /// Esc to stop it. Each press flips it.
        /// </summary>
        private bool fHandlePPT_DoPlay = true;
        /// <summary>
        /// Home as it was at the last tick, so a held Home counts as one press.
        /// </summary>
        private bool fHandlePPT_HomeWasDown;
        /// <summary>
        /// A held button other than Home sends its key again on every 25 ms tick.
        /// </summary>
        private void HandlePPT(WiimoteLib.WiimoteState aState)
        {
            if (aState.ButtonState.A)
            {
                PushKeys("{Left}");
            }
            if (aState.ButtonState.B)
            {
                PushKeys("{Right}");
            }
            if (aState.ButtonState.Minus)
            {
                PushKeys("B");
            }
            if (aState.ButtonState.Home && !fHandlePPT_HomeWasDown)
            {
                if (fHandlePPT_DoPlay)
                {
                    PushKeys("+{F5}");
                }
                else
                {
                    PushKeys("{Esc}");
                }
                fHandlePPT_DoPlay = !fHandlePPT_DoPlay;
            }
            fHandlePPT_HomeWasDown = aState.ButtonState.Home;
            if (aState.ButtonState.Plus)
            {
                // While Plus stays held, the following ticks pass it to the zoom window, which
                // zooms in by another 10% on each of them.
                ZoomWindow.Start();
                SetState(State.Zoom);
            }
        }
    }
}
