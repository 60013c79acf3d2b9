// Stands in for the NCT AudioDisplay2 ActiveX control (NCTAUDIODISPLAY2Lib) and its wrapper
// (AxNCTAUDIODISPLAY2Lib): a plain control that draws the levels of the sample arrays sent to it
// (System.Array of Int16, stereo interleaved) in the style chosen by TypeDisplay.
extern alias swf;
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace NCTAUDIODISPLAY2Lib
{
    /// <summary>Display styles, by the names of the main window (DISPLAY_TYPE_...) and of the settings dialog (dt...).</summary>
    public enum TypeDisplay
    {
        DISPLAY_TYPE_AMPLITUDE = 0, dtOutLine = 0,
        DISPLAY_TYPE_LINEAR = 1, dtAnalogBar = 1,
        DISPLAY_TYPE_MULTI = 2, dtFire = 2,
        DISPLAY_TYPE_HISTOGRAM = 3, dtGlass = 3,
        DISPLAY_TYPE_MONO = 4, dtKryptonite = 4,
    }

    [Guid("8A37FE72-EC8C-4947-94C2-EB23BE8EE4EC")]
    public interface IAudioDisplay2
    {
        TypeDisplay TypeDisplay { get; set; }
        void SendArray(Array WavArray);
        void Register(string bstrUser, string bstrPassword);
    }

    /// <summary>The control COM would create for AxAudioDisplay2.</summary>
    [Guid("8C3EAE99-902E-4292-8C76-47B48B8480DF")]
    public class AudioDisplay2Class : swf::System.Windows.Forms.Control, IAudioDisplay2
    {
        private short[] samples = new short[0];
        private readonly float[] history = new float[64];
        private TypeDisplay type = TypeDisplay.DISPLAY_TYPE_LINEAR;

        public AudioDisplay2Class()
        {
            DoubleBuffered = true;
            BackColor = Color.Black;
        }

        public TypeDisplay TypeDisplay
        {
            get { return type; }
            set { type = value; Invalidate(); }
        }

        public void Register(string bstrUser, string bstrPassword)
        {
        }

        /// <summary>Shows the array's levels; Nothing or an empty array clears the display.</summary>
        public void SendArray(Array WavArray)
        {
            samples = new short[WavArray == null ? 0 : WavArray.Length];
            for (int i = 0; i < samples.Length; i++) samples[i] = Convert.ToInt16(WavArray.GetValue(i));
            Array.Copy(history, 1, history, 0, history.Length - 1);
            history[history.Length - 1] = Math.Max(Level(0), Level(1));
            if (samples.Length == 0) Array.Clear(history, 0, history.Length);
            Invalidate();
        }

        /// <summary>Peak of one channel on a 60 dB scale, 0 to 1.</summary>
        private float Level(int channel)
        {
            int peak = 0;
            for (int i = channel; i < samples.Length; i += 2) peak = Math.Max(peak, Math.Abs((int)samples[i]));
            return peak == 0 ? 0 : (float)Math.Max(0, 1 + 20 * Math.Log10(peak / 32768.0) / 60);
        }

        protected override void OnPaint(swf::System.Windows.Forms.PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            int w = Width, h = Height;
            switch (type)
            {
                case TypeDisplay.DISPLAY_TYPE_AMPLITUDE:
                    for (int x = 0; x < w && samples.Length > 1; x++)
                    {
                        int v = samples[(long)x * (samples.Length / 2) / w * 2] * h / 65536;
                        g.DrawLine(Pens.Lime, x, h / 2 - v, x, h / 2 + v);
                    }
                    break;
                case TypeDisplay.DISPLAY_TYPE_HISTOGRAM:
                    for (int i = 0; i < history.Length; i++)
                        g.FillRectangle(Brushes.LightSkyBlue, i * w / history.Length, h - history[i] * h, Math.Max(1, w / history.Length - 1), history[i] * h);
                    break;
                case TypeDisplay.DISPLAY_TYPE_MONO:
                    g.FillRectangle(Brushes.Chartreuse, 0, 0, Math.Max(Level(0), Level(1)) * w, h);
                    break;
                default:
                    for (int c = 0; c < 2; c++)
                    {
                        float level = Level(c);
                        int y = c * h / 2 + 1, bar = h / 2 - 2;
                        if (type == TypeDisplay.DISPLAY_TYPE_MULTI)
                        {
                            g.FillRectangle(Brushes.Lime, 0, y, Math.Min(level, 0.6f) * w, bar);
                            if (level > 0.6f) g.FillRectangle(Brushes.Yellow, 0.6f * w, y, (Math.Min(level, 0.85f) - 0.6f) * w, bar);
                            if (level > 0.85f) g.FillRectangle(Brushes.Red, 0.85f * w, y, (level - 0.85f) * w, bar);
                        }
                        else g.FillRectangle(Brushes.Lime, 0, y, level * w, bar);
                    }
                    break;
            }
        }
    }
}

namespace AxNCTAUDIODISPLAY2Lib
{
    [AxHost.Clsid("{8C3EAE99-902E-4292-8C76-47B48B8480DF}")]
    public class AxAudioDisplay2 : AxHost
    {
        private NCTAUDIODISPLAY2Lib.IAudioDisplay2 ocx;

        public AxAudioDisplay2() : base("8C3EAE99-902E-4292-8C76-47B48B8480DF")
        {
        }

        public virtual NCTAUDIODISPLAY2Lib.TypeDisplay TypeDisplay
        {
            get
            {
                if (ocx == null) throw new InvalidActiveXStateException("TypeDisplay", ActiveXInvokeKind.PropertyGet);
                return ocx.TypeDisplay;
            }
            set
            {
                if (ocx == null) throw new InvalidActiveXStateException("TypeDisplay", ActiveXInvokeKind.PropertySet);
                ocx.TypeDisplay = value;
            }
        }

        public virtual void SendArray(Array WavArray)
        {
            if (ocx == null) throw new InvalidActiveXStateException("SendArray", ActiveXInvokeKind.MethodInvoke);
            ocx.SendArray(WavArray);
        }

        public virtual void Register(string bstrUser, string bstrPassword)
        {
            if (ocx == null) throw new InvalidActiveXStateException("Register", ActiveXInvokeKind.MethodInvoke);
            ocx.Register(bstrUser, bstrPassword);
        }

        protected override void AttachInterfaces()
        {
            ocx = (NCTAUDIODISPLAY2Lib.IAudioDisplay2)GetOcx();
        }
    }
}
