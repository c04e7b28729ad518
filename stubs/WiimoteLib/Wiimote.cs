// Stand-in for WiimoteLib, the library that drives a Wii Remote over Bluetooth. No device is
// driven here: the environment variable WIIMOTE names a text file that stands for the remote.
// Each read of WiimoteState while connected parses the file's last non-empty line, for example
// "A Home acc=0.5,0,1 ir=512,384": button names for the buttons held, acc=X,Y,Z in g, and
// ir=X,Y for the raw camera position of the first point. LEDs, rumble and the report type are
// written to standard error, as there is nothing to show them on.
using System;
using System.Globalization;
using System.IO;
using System.Linq;

namespace WiimoteLib
{
    public enum InputReport
    {
        IRAccel,
    }

    public struct Point
    {
        public int X;
        public int Y;
    }

    public struct Point3F
    {
        public float X;
        public float Y;
        public float Z;
    }

    public struct ButtonState
    {
        public bool A, B, Minus, Home, Plus, One, Up, Down, Left, Right;
    }

    public struct IRSensor
    {
        public bool Found;
        public Point RawPosition;
    }

    public class IRState
    {
        public IRSensor[] IRSensors = new IRSensor[4];
    }

    public struct AccelState
    {
        public Point3F Values;
    }

    public class WiimoteState
    {
        public ButtonState ButtonState;
        public IRState IRState = new IRState();
        public AccelState AccelState;
    }

    public class Wiimote : IDisposable
    {
        private string mFile;

        /// <summary>
        /// Stored but never read here; WiimoteLib uses it to choose how output reports are written
        /// to the remote.
        /// </summary>
        public bool AltWriteMethod { get; set; }

        public WiimoteState WiimoteState
        {
            // Unlike WiimoteLib, which keeps one state object updated from incoming reports, this
            // rereads the file on every access and returns a new object; when not connected it
            // gives an all-default state.
            get { return mFile == null ? new WiimoteState() : Parse(LastLine(mFile)); }
        }

        public void Connect()
        {
            string file = Environment.GetEnvironmentVariable("WIIMOTE");
            if (string.IsNullOrEmpty(file) || !File.Exists(file))
            {
                // WiimoteLib throws WiimoteNotFoundException when no remote is found; this stub
                // throws IOException instead.
                throw new IOException("No Wii Remote found (WIIMOTE names no file)");
            }
            mFile = file;
        }

        public void Disconnect()
        {
            mFile = null;
        }

        public void Dispose()
        {
            Disconnect();
        }

        /// <summary>
        /// Nothing is sent to a remote here, unlike WiimoteLib, which writes an output report to
        /// the device.
        /// </summary>
        public void SetReportType(InputReport type, bool continuous)
        {
            Console.Error.WriteLine("WiimoteLib stand-in: report type " + type + (continuous ? ", continuous" : ""));
        }

        public void SetLEDs(bool led1, bool led2, bool led3, bool led4)
        {
            Console.Error.WriteLine("WiimoteLib stand-in: LEDs " + string.Concat(new[] { led1, led2, led3, led4 }.Select(on => on ? "1" : "0")));
        }

        public void SetRumble(bool on)
        {
            Console.Error.WriteLine("WiimoteLib stand-in: rumble " + (on ? "on" : "off"));
        }

        private static string LastLine(string file)
        {
            using (var stream = new FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite | FileShare.Delete))
            using (var reader = new StreamReader(stream))
            {
                return reader.ReadToEnd().Split('\n').Select(l => l.Trim()).LastOrDefault(l => l.Length > 0) ?? "";
            }
        }

        private static WiimoteState Parse(string line)
        {
            var state = new WiimoteState();
            foreach (string token in line.Split(new[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries))
            {
                if (token.StartsWith("acc="))
                {
                    float[] v = Numbers(token, 3);
                    state.AccelState.Values = new Point3F { X = v[0], Y = v[1], Z = v[2] };
                }
                else if (token.StartsWith("ir="))
                {
                    float[] v = Numbers(token, 2);
                    state.IRState.IRSensors[0] = new IRSensor { Found = true, RawPosition = new Point { X = (int)v[0], Y = (int)v[1] } };
                }
                else
                {
                    var field = typeof(ButtonState).GetField(token);
                    if (field == null)
                    {
                        continue;
                    }
                    object buttons = state.ButtonState;
                    field.SetValue(buttons, true);
                    state.ButtonState = (ButtonState)buttons;
                }
            }
            return state;
        }

        private static float[] Numbers(string token, int count)
        {
            string[] parts = token.Substring(token.IndexOf('=') + 1).Split(',');
            var values = new float[count];
            for (int i = 0; i < count && i < parts.Length; i++)
            {
                float.TryParse(parts[i], NumberStyles.Float, CultureInfo.InvariantCulture, out values[i]);
            }
            return values;
        }
    }
}
