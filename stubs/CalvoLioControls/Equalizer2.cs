// Stands in for the ActiveX 12-band equalizer of CalvoLio (coclass VELRETOREqualizer2): twelve
// vertical sliders Band1..Band12 from Min to Max (dB, -12 to 12 unless set). Pressing a band
// raises MouseDown(band), each change of it ValueChange(band), releasing MouseUp.
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("69A825BF-36AD-4A29-85D6-B18EED0E5BC5")]
	public class Equalizer2 : DesignControl<_INCTEqualizer2Events>, INCTEqualizer2
	{
		private readonly float[] bands = new float[12];
		private short min = -12, max = 12;
		private int dragBand;

		public BorderEnum BorderStyle { get; set; }
		public bool HorizontalInscriptions { get; set; }
		public bool ScaleYVisible { get; set; }
		public EqualizerSliderEnum SliderType { get; set; }
		public uint InscriptionsColor { get; set; }
		public uint BorderColor { get; set; }
		public uint TickColor { get; set; }
		public uint SliderColor { get; set; }
		public uint Slider2BackColor { get; set; }
		public short TicksFrequency { get; set; }
		public bool ShowTicks { get; set; }
		public short Min { get { return min; } set { min = value; Invalidate(); } }
		public short Max { get { return max; } set { max = value; Invalidate(); } }
		uint INCTEqualizer2.BackColor { get { return ToOle(BackColor); } set { BackColor = FromOle(value); } }

		public float Band1 { get { return bands[0]; } set { SetBand(1, value); } }
		public float Band2 { get { return bands[1]; } set { SetBand(2, value); } }
		public float Band3 { get { return bands[2]; } set { SetBand(3, value); } }
		public float Band4 { get { return bands[3]; } set { SetBand(4, value); } }
		public float Band5 { get { return bands[4]; } set { SetBand(5, value); } }
		public float Band6 { get { return bands[5]; } set { SetBand(6, value); } }
		public float Band7 { get { return bands[6]; } set { SetBand(7, value); } }
		public float Band8 { get { return bands[7]; } set { SetBand(8, value); } }
		public float Band9 { get { return bands[8]; } set { SetBand(9, value); } }
		public float Band10 { get { return bands[9]; } set { SetBand(10, value); } }
		public float Band11 { get { return bands[10]; } set { SetBand(11, value); } }
		public float Band12 { get { return bands[11]; } set { SetBand(12, value); } }

		private void SetBand(int band, float value)
		{
			bands[band - 1] = Math.Max(min, Math.Min(max, value));
			Invalidate();
		}

		private int Column()
		{
			return Width / 12;
		}

		private int Track()
		{
			return Height - 24;
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			int w = Column(), t = Track();
			for (int i = 0; i < 12; i++)
			{
				int x = i * w + w / 2;
				g.DrawLine(Pens.Gray, x, 6, x, 6 + t);
				int y = 6 + (int)((max - bands[i]) * t / Math.Max(1, max - min));
				ControlPaint.DrawButton(g, new Rectangle(x - 8, y - 4, 16, 8), Enabled ? ButtonState.Normal : ButtonState.Inactive);
				g.DrawString((i + 1).ToString(), Font, Brushes.Black, x - 6, Height - 16);
			}
			DrawBorder(g, BorderStyle, FromOle(BorderColor));
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (!Enabled) return;
			int band = Math.Min(12, e.X / Math.Max(1, Column()) + 1);
			dragBand = band;
			Raise(s => s.MouseDown(band));
			MoveTo(e.Y);
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (dragBand != 0) MoveTo(e.Y);
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (dragBand == 0) return;
			dragBand = 0;
			Raise(s => s.MouseUp());
		}

		private void MoveTo(int y)
		{
			int band = dragBand;
			float v = max + min - Scale(y - 6, Track(), min, max);
			if (v == bands[band - 1]) return;
			SetBand(band, v);
			Raise(s => s.ValueChange(band));
		}
	}
}
