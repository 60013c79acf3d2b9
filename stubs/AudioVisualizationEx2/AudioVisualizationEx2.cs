// Stands in for the AudioVisualizationEx2 ActiveX control (GarneRel): draws the spectrum of the
// sample arrays sent to it with SendArray (System.Array of Int16, interleaved at ArrayChannels)
// as LineCount bars on a dB scale, coloured low/mid/high at MidPoint and HighPoint percent.
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using GarneRel;

namespace GarneRelControls
{
	[Guid("55C728B0-06B5-4D23-A3C7-040A2C8EAED2")]
	public class AudioVisualizationEx2 : Control, IAudioVisualizationEx2
	{
		private double[] levels = new double[0];
		private ChannelsConstants channels = ChannelsConstants.STEREO;
		private FrequencyConstants frequency = FrequencyConstants.FQ_44_KHZ;

		public AudioVisualizationEx2()
		{
			DoubleBuffered = true;
			BackColor = Color.Black;
			SetStyle(ControlStyles.ResizeRedraw, true);
			AutoRepaint = true;
			LineCount = 32;
			MidPoint = 60;
			HighPoint = 85;
			LineLowColor = ToOle(Color.Lime);
			LineMidColor = ToOle(Color.Yellow);
			LineHighColor = ToOle(Color.Red);
			BackLineLowColor = BackLineMidColor = BackLineHighColor = ToOle(Color.FromArgb(0, 48, 0));
			FFTWindowType = tagFFTWINDOWTYPE.FFTWINDOW_HANNING;
		}

		public ChannelsConstants ArrayChannels { get { return channels; } }
		public FrequencyConstants ArrayFrequency { get { return frequency; } }
		public bool AutoRepaint { get; set; }
		public uint BackLineHighColor { get; set; }
		public uint BackLineLowColor { get; set; }
		public uint BackLineMidColor { get; set; }
		public uint BorderColor { get; set; }
		public BorderTypeConstants BorderStyle { get; set; }
		public int BorderWidth { get; set; }
		public tagFFTVIEWTYPE FFTViewType { get; set; }
		public tagFFTWINDOWTYPE FFTWindowType { get; set; }
		public int HighPoint { get; set; }
		public int LineCount { get; set; }
		public uint LineHighColor { get; set; }
		public uint LineLowColor { get; set; }
		public uint LineMidColor { get; set; }
		public tagLINETYPE LineType { get; set; }
		public int LineInterval { get; set; }
		public int MidPoint { get; set; }
		public bool ShowTicks { get; set; }
		public int SpotHeight { get; set; }
		public int SpotInterval { get; set; }
		public int TickDelayTime { get; set; }
		public int TickReleaseTime { get; set; }
		public tagYPOS YPos { get; set; }
		public tagXPOS XPos { get; set; }
		uint IAudioVisualizationEx2.BackColor { get { return ToOle(BackColor); } set { BackColor = ColorTranslator.FromOle((int)value); } }

		private static uint ToOle(Color c)
		{
			return (uint)ColorTranslator.ToOle(c);
		}

		public void Advise(object sink)
		{
		}

		public void Unadvise(object sink)
		{
		}

		public void Register(string bstrUser, string bstrPassword)
		{
		}

		public void Repaint()
		{
			Invalidate();
		}

		public void SetFormatArray(FrequencyConstants frequency, ChannelsConstants channels)
		{
			this.frequency = frequency;
			this.channels = channels;
		}

		/// <summary>Takes the spectrum of the channels' mix: a windowed FFT of the largest power of two of frames.</summary>
		public void SendArray(ref Array inpArray)
		{
			int ch = Math.Max(1, (int)channels), frames = inpArray.Length / ch, n = 1;
			while (n * 2 <= frames) n *= 2;
			double[] re = new double[n], im = new double[n];
			for (int i = 0; i < n; i++)
			{
				double sum = 0;
				for (int c = 0; c < ch; c++) sum += Convert.ToDouble(inpArray.GetValue(i * ch + c));
				re[i] = sum / ch / 32768 * Window(i, n);
			}
			Fft(re, im);
			levels = new double[Math.Max(0, n / 2)];
			for (int i = 0; i < levels.Length; i++) levels[i] = Math.Sqrt(re[i] * re[i] + im[i] * im[i]) * 4 / n;
			if (AutoRepaint) Invalidate();
		}

		private double Window(int i, int n)
		{
			double x = 2 * Math.PI * i / Math.Max(1, n - 1);
			switch (FFTWindowType)
			{
				case tagFFTWINDOWTYPE.FFTWINDOW_HANNING: return 0.5 - 0.5 * Math.Cos(x);
				case tagFFTWINDOWTYPE.FFTWINDOW_HAMMING: return 0.54 - 0.46 * Math.Cos(x);
				case tagFFTWINDOWTYPE.FFTWINDOW_BLACKMAN: return 0.42 - 0.5 * Math.Cos(x) + 0.08 * Math.Cos(2 * x);
				default: return 1;
			}
		}

		private static void Fft(double[] re, double[] im)
		{
			int n = re.Length;
			for (int i = 1, j = 0; i < n; i++)
			{
				int bit = n >> 1;
				for (; (j & bit) != 0; bit >>= 1) j ^= bit;
				j ^= bit;
				if (i < j) { double t = re[i]; re[i] = re[j]; re[j] = t; t = im[i]; im[i] = im[j]; im[j] = t; }
			}
			for (int len = 2; len <= n; len <<= 1)
			{
				double a = -2 * Math.PI / len;
				for (int i = 0; i < n; i += len)
					for (int k = 0; k < len / 2; k++)
					{
						double wr = Math.Cos(a * k), wi = Math.Sin(a * k);
						int p = i + k, q = p + len / 2;
						double xr = re[q] * wr - im[q] * wi, xi = re[q] * wi + im[q] * wr;
						re[q] = re[p] - xr; im[q] = im[p] - xi;
						re[p] += xr; im[p] += xi;
					}
			}
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			int count = Math.Max(1, LineCount), w = Math.Max(1, Width / count);
			for (int b = 0; b < count; b++)
			{
				double level = 0;
				int from = Bin(b, count), to = Math.Max(from + 1, Bin(b + 1, count));
				for (int i = from; i < to && i < levels.Length; i++) level = Math.Max(level, levels[i]);
				int h = (int)(Height * Math.Max(0, 1 + 20 * Math.Log10(Math.Max(level, 1e-9)) / 80));
				g.FillRectangle(new SolidBrush(ColorTranslator.FromOle((int)BackLineLowColor)), b * w + 1, 0, w - 2, Height);
				int mid = Height * MidPoint / 100, high = Height * HighPoint / 100;
				Bar(g, b * w + 1, w - 2, 0, Math.Min(h, mid), LineLowColor);
				Bar(g, b * w + 1, w - 2, mid, Math.Min(h, high), LineMidColor);
				Bar(g, b * w + 1, w - 2, high, h, LineHighColor);
			}
		}

		private int Bin(int bar, int count)
		{
			int bins = levels.Length;
			if (FFTViewType == tagFFTVIEWTYPE.FFTVIEW_LOG && bins > 1) return (int)Math.Pow(bins, (double)bar / count) - 1;
			return bar * bins / count;
		}

		private void Bar(Graphics g, int x, int w, int from, int to, uint color)
		{
			if (to > from) g.FillRectangle(new SolidBrush(ColorTranslator.FromOle((int)color)), x, Height - to, w, to - from);
		}
	}
}
