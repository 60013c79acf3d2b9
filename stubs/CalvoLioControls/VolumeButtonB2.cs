// Stands in for the ActiveX volume bar "B" of CalvoLio (coclass VELRETORVolumeButtonB2): a bar
// filled to Value (Min to Max, 0 to 100 unless set) in the direction Style names. Pressing raises
// MouseDown, each change ValueChange, releasing MouseUp.
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("F224A306-C7DD-46F1-871E-B98950DE3334")]
	public class VolumeButtonB2 : DesignControl<_INCTVolumeButtonB2Events>, INCTVolumeButtonB2
	{
		private int value, min, max = 100;
		private bool down;
		private uint faceColor = ToOle(System.Drawing.Color.SeaGreen), highlidhtColor = ToOle(SystemColors.ControlLightLight), shadowColor = ToOle(SystemColors.ControlDark);

		public double Speed { get; set; }
		public VBStyleEnum Style { get; set; }
		public MousePtrEnum MousePointer { get; set; }
		public bool Flat { get; set; }
		public int Min { get { return min; } set { min = value; Invalidate(); } }
		public int Max { get { return max; } set { max = value; Invalidate(); } }
		public int Value { get { return value; } set { this.value = value; Invalidate(); } }
		public uint FaceColor { get { return faceColor; } set { faceColor = value; Invalidate(); } }
		public uint HighlidhtColor { get { return highlidhtColor; } set { highlidhtColor = value; Invalidate(); } }
		public uint ShadowColor { get { return shadowColor; } set { shadowColor = value; Invalidate(); } }

		private bool Vertical()
		{
			return Style >= VBStyleEnum.vbsTop;
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			g.FillRectangle(new SolidBrush(FromOle(shadowColor)), ClientRectangle);
			int len = Vertical() ? Height : Width, fill = max == min ? 0 : (value - min) * len / (max - min);
			Rectangle r;
			switch ((int)Style / 2)
			{
				case 0: r = new Rectangle(0, 0, fill, Height); break;
				case 1: r = new Rectangle(Width - fill, 0, fill, Height); break;
				case 2: r = new Rectangle(0, 0, Width, fill); break;
				default: r = new Rectangle(0, Height - fill, Width, fill); break;
			}
			g.FillRectangle(new SolidBrush(FromOle(faceColor)), r);
			g.DrawRectangle(new Pen(FromOle(highlidhtColor)), 0, 0, Width - 1, Height - 1);
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (!Enabled) return;
			down = true;
			Raise(s => s.MouseDown());
			MoveTo(e.Location);
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (down) MoveTo(e.Location);
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (!down) return;
			down = false;
			Raise(s => s.MouseUp());
		}

		private void MoveTo(Point p)
		{
			int v;
			switch ((int)Style / 2)
			{
				case 0: v = Scale(p.X, Width, min, max); break;
				case 1: v = Scale(Width - p.X, Width, min, max); break;
				case 2: v = Scale(p.Y, Height, min, max); break;
				default: v = Scale(Height - p.Y, Height, min, max); break;
			}
			if (v == value) return;
			Value = v;
			Raise(s => s.ValueChange(v));
		}
	}
}
