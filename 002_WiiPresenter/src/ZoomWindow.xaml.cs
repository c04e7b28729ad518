/*
 * Shows a frozen desktop capture that can be zoomed, panned and drawn on with ink. It is driven by
 * the keyboard or by the Wii remote states the main window passes in on each timer tick. Start
 * creates the single window if none exists, then calls Display, which takes a new capture and a
 * fresh ScaleTransform before showing it. Scale sets the zoom level and the pan step, and the
 * Scroll methods move the transform's centre within imagZoom's bounds. Closing clears the static
 * CurrentWindow, and the main window takes that as the end of zoom mode.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Interop;
using System.Windows.Media.Imaging;
namespace WiiPresenter
{
    /// <summary>
    /// Interaction logic for ZoomWindow.xaml
    /// </summary>

    public partial class ZoomWindow : Window
    {
        private const double ScaleFactorDelta = 0.1d;
        private const int MoveFactor = 48;
        private ScaleTransform mScaleTransform;
        /// <summary>
        /// Pan step in transform units, MoveFactor divided by the scale: at 2.0 it is 24, so steps
        /// shrink as the view zooms in.
        /// </summary>
        private double mScaledMoveFactor;
        private double mCurrentScaleFactor = 1;
        protected static ZoomWindow mCurrentWindow;
        public static ZoomWindow CurrentWindow
        {
            get { return mCurrentWindow; }
        }
        public ZoomWindow()
        {
            InitializeComponent();

            // Only one instance is tracked; Start and the main window reach it through this static
            // field.
            mCurrentWindow = this;
            inkcAnnotate.DefaultDrawingAttributes.Color = Colors.Cyan;
            Closed += new EventHandler(ZoomWindow_Closed);
            PreviewKeyDown += new KeyEventHandler(ZoomWindow_PreviewKeyDown);
        }

        /// <summary>
        /// Every held button acts on each call, in this order, so a button held across ticks
        /// repeats every 25 ms. Plus held for three ticks from 1.0 gives about 1.1, 1.21 and 1.331.
        /// </summary>
        public void WiimoteStatus(WiimoteLib.WiimoteState aState)
        {
            if (aState.ButtonState.Minus)
            {
                ZoomOut();
            }
            if (aState.ButtonState.Home)
            {
                ZoomReset();
            }
            if (aState.ButtonState.Plus)
            {
                ZoomIn();
            }
            if (aState.ButtonState.A)
            {
                Quit();
            }
            if (aState.ButtonState.One)
            {
                ClearAnnotations();
            }
            if (aState.ButtonState.Up)
            {
                ScrollUp();
            }
            if (aState.ButtonState.Down)
            {
                ScrollDown();
            }
            if (aState.ButtonState.Left)
            {
                ScrollLeft();
            }
            if (aState.ButtonState.Right)
            {
                ScrollRight();
            }
        }

        private void Quit()
        {
            Close();
        }

        private void ClearAnnotations()
        {
            inkcAnnotate.Strokes.Clear();
        }

        private void ZoomIn()
        {
            Scale(1 + ScaleFactorDelta);
        }

        private void ZoomOut()
        {
            Scale(1 - ScaleFactorDelta);
        }

        private void ZoomReset()
        {
            Scale(0d);
        }

        private void ScrollUp()
        {
            // The centre is kept between 0 and imagZoom's ActualHeight (ActualWidth for the
            // horizontal methods), so panning stops at the edges.
            mScaleTransform.CenterY = Math.Max(0, mScaleTransform.CenterY - mScaledMoveFactor);
        }

        private void ScrollDown()
        {
            mScaleTransform.CenterY = Math.Min(imagZoom.ActualHeight, mScaleTransform.CenterY + mScaledMoveFactor);
        }

        private void ScrollLeft()
        {
            mScaleTransform.CenterX = Math.Max(0, mScaleTransform.CenterX - mScaledMoveFactor);
        }

        private void ScrollRight()
        {
            mScaleTransform.CenterX = Math.Min(imagZoom.ActualWidth, mScaleTransform.CenterX + mScaledMoveFactor);
        }

        private void ZoomWindow_PreviewKeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (e.Key == Key.Escape)
            {
                Quit();
            }
            else if (e.Key == Key.Delete)
            {
                ClearAnnotations();
            }
            else if (e.Key == Key.Home)
            {
                ZoomReset();
            }
            else if ((e.Key == Key.Add) || (e.Key == Key.OemPlus) || (e.Key == Key.Prior))
            {
                ZoomIn();
            }
            else if ((e.Key == Key.Subtract) || (e.Key == Key.OemMinus) || (e.Key == Key.Next))
            {
                ZoomOut();
            }
            else if (e.Key == Key.Up)
            {
                ScrollUp();
            }
            else if (e.Key == Key.Down)
            {
                ScrollDown();
            }
            else if (e.Key == Key.Left)
            {
                ScrollLeft();
            }
            else if (e.Key == Key.Right)
            {
                ScrollRight();
            }
        }

        private void Scale(double aFactor)
        {
            // Zero means reset to 1. Any other factor multiplies the current ScaleX and is kept at
            // or above 1, so ZoomOut from 1.0 gives max(1, 0.9) = 1.
            if (aFactor == 0)
            {
                mCurrentScaleFactor = 1;
            }
            else
            {
                // From an unscaled view the centre moves to the mouse position over imagZoom, so
                // the first zoom step magnifies around the pointer.
                if ((mScaleTransform.ScaleX == 1) && (aFactor > 0))
                {
                    System.Windows.Point p = System.Windows.Input.Mouse.GetPosition(imagZoom);
                    mScaleTransform.CenterX = p.X;
                    mScaleTransform.CenterY = p.Y;
                }
                mCurrentScaleFactor = Math.Max(1, mScaleTransform.ScaleX * aFactor);
            }
            mScaleTransform.ScaleX = mScaleTransform.ScaleY = mCurrentScaleFactor;
            mScaledMoveFactor = MoveFactor / mCurrentScaleFactor;
        }

        private void ZoomWindow_Closed(object sender, EventArgs e)
        {
            mCurrentWindow = null;
        }

        private void Display()
        {
            System.Drawing.Bitmap ScreenBitmap = Win32.GetDesktopWindowCaptureAsBitmap();
            IntPtr HBitmap = ScreenBitmap.GetHbitmap();
            BitmapSource BSource = System.Windows.Interop.Imaging.CreateBitmapSourceFromHBitmap(HBitmap, IntPtr.Zero, System.Windows.Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions());
            // The BitmapSource holds its own copy, so the GDI handle and the bitmap are freed.
            Win32.DeleteObject(HBitmap);
            ScreenBitmap.Dispose();
            imagZoom.Source = BSource;
            // A new transform on each Display resets the zoom to 1 and the centre to 0,0. It has
            // to exist before Scale or the Scroll methods run, since they all read it.
            mScaleTransform = new ScaleTransform();
            inkcAnnotate.RenderTransform = mScaleTransform;
            Show();
        }

        public static void Start()
        {
            if (mCurrentWindow == null)
            {
                new ZoomWindow();
            }
            // Calling Start while the window is already open takes a new capture and resets the
            // zoom on that same window.
            mCurrentWindow.Display();
        }
    }
}
