// Stands in for the ActiveX step button of CalvoLio (coclass VELRETORStepButton2): a minus and a plus
// half around Value (Min to Max, 0 to 100 unless set). A press raises MouseDown(true) and steps the
// value (ValueChange); the release raises MouseUp and MouseClick(true when still on the button).
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("CD84D26A-778B-4575-8EB1-9E6985BD6B85")]
	public class StepButton2 : DesignControl<_INCTStepButton2Events>, INCTStepButton2
	{
		private int value, min, max = 100;
		private bool down;

		public double Speed { get; set; }
		public MousePtrEnum MousePointer { get; set; }
		public uint Color { get; set; }
		public int Min { get { return min; } set { min = value; Invalidate(); } }
		public int Max { get { return max; } set { max = value; Invalidate(); } }
		public int Value { get { return value; } set { this.value = value; Invalidate(); } }

		public void ScrollMinus()
		{
			Step(-1);
		}

		public void ScrollPlus()
		{
			Step(1);
		}

		private void Step(int by)
		{
			int v = Math.Max(min, Math.Min(max, value + by));
			if (v == value) return;
			Value = v;
			Raise(s => s.ValueChange(v));
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			int w = Width / 3;
			ControlPaint.DrawButton(g, new Rectangle(0, 0, w, Height), ButtonState.Normal);
			ControlPaint.DrawButton(g, new Rectangle(Width - w, 0, w, Height), ButtonState.Normal);
			StringFormat c = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center };
			g.DrawString("-", Font, Brushes.Black, new RectangleF(0, 0, w, Height), c);
			g.DrawString("+", Font, Brushes.Black, new RectangleF(Width - w, 0, w, Height), c);
			g.DrawString(value.ToString(), Font, Brushes.Black, new RectangleF(w, 0, Width - 2 * w, Height), c);
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (!Enabled) return;
			down = true;
			Raise(s => s.MouseDown(true));
			if (e.X < Width / 3) ScrollMinus();
			else if (e.X >= Width - Width / 3) ScrollPlus();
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
