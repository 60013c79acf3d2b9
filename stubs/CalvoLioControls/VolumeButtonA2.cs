// Stands in for the ActiveX volume knob "A" of CalvoLio (coclass VELRETORVolumeButtonA2): a round
// knob whose pointer shows Value (Min to Max, 0 to 100 unless set). Pressing raises MouseDown(true),
// dragging up or down ValueChange, releasing MouseUp and MouseClick(true when still on the knob).
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("D0B41888-6FF4-4FF6-A751-FECDD9B09B4B")]
	public class VolumeButtonA2 : DesignControl<_INCTVolumeButtonA2Events>, INCTVolumeButtonA2
	{
		private int value, min, max = 100, startY, startValue;
		private bool down;
		private static readonly Color[] indicator = { System.Drawing.Color.Lime, System.Drawing.Color.Red, System.Drawing.Color.Yellow, System.Drawing.Color.Aqua, System.Drawing.Color.Blue, System.Drawing.Color.Fuchsia };

		public IndColorEnum IndColor { get; set; }
		public double Speed { get; set; }
		public double StartPos { get; set; }
		public MousePtrEnum MousePointer { get; set; }
		public uint Color { get; set; }
		public bool Flat { get; set; }
		public bool BorderVisible { get; set; }
		public int Min { get { return min; } set { min = value; Invalidate(); } }
		public int Max { get { return max; } set { max = value; Invalidate(); } }
		public int Value { get { return value; } set { this.value = value; Invalidate(); } }

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			int d = Math.Min(Width, Height) - 4, cx = Width / 2, cy = Height / 2;
			g.FillEllipse(Flat ? SystemBrushes.Control : Brushes.Silver, cx - d / 2, cy - d / 2, d, d);
			g.DrawEllipse(Pens.Black, cx - d / 2, cy - d / 2, d, d);
			double a = (225 - 270.0 * (value - min) / Math.Max(1, max - min)) * Math.PI / 180;
			g.DrawLine(new Pen(indicator[(int)IndColor / 2 % indicator.Length], 3), cx, cy, cx + (int)(Math.Cos(a) * d / 2.5), cy - (int)(Math.Sin(a) * d / 2.5));
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (!Enabled) return;
			down = true;
			startY = e.Y;
			startValue = value;
			Raise(s => s.MouseDown(true));
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (!down) return;
			int v = Math.Max(min, Math.Min(max, startValue + (startY - e.Y) * (max - min) / Math.Max(1, Height)));
			if (v == value) return;
			Value = v;
			Raise(s => s.ValueChange(v));
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (!down) return;
			down = false;
			bool inButton = ClientRectangle.Contains(e.Location);
			Raise(s => s.MouseUp());
			Raise(s => s.MouseClick(inButton));
		}
	}
}
