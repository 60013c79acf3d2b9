// Stands in for the ActiveX position slider "B" of CalvoLio (coclass VELRETORSliderB2): a strip
// with a thumb; Value runs from Min to Max (0 to 1000 unless set). Pressing raises MouseDown, each
// move of the thumb ValueChange, releasing MouseUp.
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("8340FFF3-CB8C-46F8-B990-EF96621FDD55")]
	public class SliderB2 : DesignControl<_INCTSliderB2Events>, INCTSliderB2
	{
		private int value, min, max = 1000;
		private uint stripColor = ToOle(SystemColors.Window);
		private bool dragging;

		public int Value { get { return value; } set { this.value = value; Invalidate(); } }
		public int Min { get { return min; } set { min = value; Invalidate(); } }
		public int Max { get { return max; } set { max = value; Invalidate(); } }
		public uint StripColor { get { return stripColor; } set { stripColor = value; Invalidate(); } }
		uint INCTSliderB2.BackColor { get { return ToOle(BackColor); } set { BackColor = FromOle(value); } }

		private int ThumbX()
		{
			return max == min ? 0 : (int)((long)(value - min) * (Width - 8) / (max - min));
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			int h = Height / 2;
			g.FillRectangle(new SolidBrush(FromOle(stripColor)), 4, h - 3, Width - 8, 6);
			g.DrawRectangle(Pens.Gray, 4, h - 3, Width - 9, 6);
			ControlPaint.DrawButton(g, new Rectangle(ThumbX(), 0, 8, Height), Enabled ? ButtonState.Normal : ButtonState.Inactive);
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (!Enabled) return;
			dragging = true;
			Raise(s => s.MouseDown());
			MoveTo(e.X);
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (dragging) MoveTo(e.X);
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (!dragging) return;
			dragging = false;
			Raise(s => s.MouseUp());
		}

		private void MoveTo(int x)
		{
			int v = Scale(x - 4, Width - 8, min, max);
			if (v == value) return;
			Value = v;
			Raise(s => s.ValueChange(v));
		}
	}
}
