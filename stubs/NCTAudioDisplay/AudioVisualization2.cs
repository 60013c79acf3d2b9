// Stands in for the NCT AudioVisualization2 ActiveX control (NCTAUDIOVISUALIZATION2Lib) and its
// wrapper (AxNCTAUDIOVISUALIZATION2Lib): a plain control that draws the spectrum of the sample
// arrays sent to it (System.Array of Int16, stereo interleaved) in the style chosen by VisType.
extern alias swf;
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace NCTAUDIOVISUALIZATION2Lib
{
    public enum VisTypeConstants
    {
        visTypeAnalog = 0, VisTypeBar = 0,
        visTypeLinear = 1,
        visTypeNormal = 2, VIS_TYPE_NORMAL = 2,
        visTypeFire = 3,
        visTypeGlass = 4,
        visTypeKrypt = 5,
    }

    public enum FFTWindowEnum { NCTRectangular = 0 }

    [Guid("B5FC4903-05C9-43C5-9ABA-314DBB556E54")]
    public interface IAudioVisualization2
    {
        VisTypeConstants VisType { get; set; }
        int WindowArraySize { get; set; }
        FFTWindowEnum WindowFFTType { get; set; }
        bool GridVisible { get; set; }
        bool ScaleXVisible { get; set; }
        bool ScaleYVisible { get; set; }
        void SendArray(Array WavArray);
        void Register(string bstrUser, string bstrPassword);
    }

    /// <summary>The control COM would create for AxAudioVisualization2.</summary>
    [Guid("B9406FC8-35FA-4B33-A3DF-EA4E8E928443")]
    public class AudioVisualization2Class : swf::System.Windows.Forms.Control, IAudioVisualization2
    {
        private double[] spectrum = new double[0];

        public AudioVisualization2Class()
        {
            DoubleBuffered = true;
            BackColor = Color.Black;
            WindowArraySize = 1024;
        }

        public VisTypeConstants VisType { get; set; }
        /// <summary>Samples per channel that go into one spectrum (rounded down to a power of two).</summary>
        public int WindowArraySize { get; set; }
        public FFTWindowEnum WindowFFTType { get; set; }
        public bool GridVisible { get; set; }
        public bool ScaleXVisible { get; set; }
        public bool ScaleYVisible { get; set; }

        public void Register(string bstrUser, string bstrPassword)
        {
        }

        /// <summary>Shows the spectrum of the channels' mix; Nothing or an empty array clears it.</summary>
        public void SendArray(Array WavArray)
        {
            int frames = Math.Min(WindowArraySize, WavArray == null ? 0 : WavArray.Length / 2), n = 1;
            while (n * 2 <= frames) n *= 2;
            double[] re = new double[frames < 2 ? 0 : n], im = new double[re.Length];
            // Radix-2 FFT: samples in bit-reversed order, then the butterflies.
            for (int i = 0; i < re.Length; i++) re[Reverse(i, re.Length)] = (Convert.ToDouble(WavArray.GetValue(2 * i)) + Convert.ToDouble(WavArray.GetValue(2 * i + 1))) / 65536;
            for (int len = 2; len <= re.Length; len <<= 1)
                for (int i = 0; i < re.Length; i += len)
                    for (int k = 0; k < len / 2; k++)
                    {
                        double a = -2 * Math.PI * k / len, wr = Math.Cos(a), wi = Math.Sin(a);
                        int p = i + k, q = p + len / 2;
                        double xr = re[q] * wr - im[q] * wi, xi = re[q] * wi + im[q] * wr;
                        re[q] = re[p] - xr; im[q] = im[p] - xi;
                        re[p] += xr; im[p] += xi;
                    }
            spectrum = new double[re.Length / 2];
            for (int i = 0; i < spectrum.Length; i++) spectrum[i] = Math.Sqrt(re[i] * re[i] + im[i] * im[i]) * 2 / re.Length;
            Invalidate();
        }

        private static int Reverse(int i, int n)
        {
            int r = 0;
            for (int bit = 1; bit < n; bit <<= 1) r = (r << 1) | ((i & bit) != 0 ? 1 : 0);
            return r;
        }

        protected override void OnPaint(swf::System.Windows.Forms.PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            int bars = 32, w = Math.Max(1, Width / bars);
            Color[] colors = { Color.Lime, Color.White, Color.DodgerBlue, Color.OrangeRed, Color.LightCyan, Color.Chartreuse };
            Brush brush = new SolidBrush(colors[Math.Max(0, Math.Min(5, (int)VisType))]);
            if (GridVisible)
                for (int y = 0; y < Height; y += Math.Max(4, Height / 8)) g.DrawLine(Pens.DarkGreen, 0, y, Width, y);
            for (int b = 0; b < bars && spectrum.Length > 0; b++)
            {
                double level = 0;
                for (int i = (int)Math.Pow(spectrum.Length, (double)b / bars); i < Math.Pow(spectrum.Length, (double)(b + 1) / bars) && i < spectrum.Length; i++) level = Math.Max(level, spectrum[i]);
                int h = (int)(Height * Math.Max(0, 1 + 20 * Math.Log10(Math.Max(level, 1e-9)) / 80));
                if (VisType == VisTypeConstants.visTypeLinear) g.DrawLine(Pens.White, b * w + w / 2, Height, b * w + w / 2, Height - h);
                else g.FillRectangle(brush, b * w + 1, Height - h, w - 2, h);
            }
            if (ScaleYVisible) g.DrawString("0 dB", Font, Brushes.Gray, 0, 0);
            if (ScaleXVisible) g.DrawString("Hz (log)", Font, Brushes.Gray, 0, Height - Font.Height);
            brush.Dispose();
        }
    }
}

namespace AxNCTAUDIOVISUALIZATION2Lib
{
    [AxHost.Clsid("{B9406FC8-35FA-4B33-A3DF-EA4E8E928443}")]
    public class AxAudioVisualization2 : AxHost
    {
        private NCTAUDIOVISUALIZATION2Lib.IAudioVisualization2 ocx;

        public AxAudioVisualization2() : base("B9406FC8-35FA-4B33-A3DF-EA4E8E928443")
        {
        }

        private NCTAUDIOVISUALIZATION2Lib.IAudioVisualization2 Ocx(string member, ActiveXInvokeKind kind)
        {
            if (ocx == null) throw new InvalidActiveXStateException(member, kind);
            return ocx;
        }

        public virtual NCTAUDIOVISUALIZATION2Lib.VisTypeConstants VisType
        {
            get { return Ocx("VisType", ActiveXInvokeKind.PropertyGet).VisType; }
            set { Ocx("VisType", ActiveXInvokeKind.PropertySet).VisType = value; }
        }

        public virtual int WindowArraySize
        {
            get { return Ocx("WindowArraySize", ActiveXInvokeKind.PropertyGet).WindowArraySize; }
            set { Ocx("WindowArraySize", ActiveXInvokeKind.PropertySet).WindowArraySize = value; }
        }

        public virtual NCTAUDIOVISUALIZATION2Lib.FFTWindowEnum WindowFFTType
        {
            get { return Ocx("WindowFFTType", ActiveXInvokeKind.PropertyGet).WindowFFTType; }
            set { Ocx("WindowFFTType", ActiveXInvokeKind.PropertySet).WindowFFTType = value; }
        }

        public virtual bool GridVisible
        {
            get { return Ocx("GridVisible", ActiveXInvokeKind.PropertyGet).GridVisible; }
            set { Ocx("GridVisible", ActiveXInvokeKind.PropertySet).GridVisible = value; }
        }

        public virtual bool ScaleXVisible
        {
            get { return Ocx("ScaleXVisible", ActiveXInvokeKind.PropertyGet).ScaleXVisible; }
            set { Ocx("ScaleXVisible", ActiveXInvokeKind.PropertySet).ScaleXVisible = value; }
        }

        public virtual bool ScaleYVisible
        {
            get { return Ocx("ScaleYVisible", ActiveXInvokeKind.PropertyGet).ScaleYVisible; }
            set { Ocx("ScaleYVisible", ActiveXInvokeKind.PropertySet).ScaleYVisible = value; }
        }

        public virtual void SendArray(Array WavArray)
        {
            Ocx("SendArray", ActiveXInvokeKind.MethodInvoke).SendArray(WavArray);
        }

        public virtual void Register(string bstrUser, string bstrPassword)
        {
            Ocx("Register", ActiveXInvokeKind.MethodInvoke).Register(bstrUser, bstrPassword);
        }

        protected override void AttachInterfaces()
        {
            ocx = (NCTAUDIOVISUALIZATION2Lib.IAudioVisualization2)GetOcx();
        }
    }
}
