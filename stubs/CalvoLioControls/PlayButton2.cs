// Stands in for the ActiveX play button of CalvoLio (coclass VELRETORPlayButton2): previous, play
// (pause while Pause is set), stop, next and record buttons raising MouseDown/MouseClick with the
// button's code (1 play, 2 pause, 3 stop, 4 record, 5 previous, 6 next) and MouseUp.
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("EB6440CF-DF0D-4CBB-A2B2-25675A3B497F")]
	public class PlayButton2 : DesignControl<_INCTPlayButton2Events>, INCTPlayButton2
	{
		private bool pause, playBtn = true, stopBtn = true, nextBtn = true, previousBtn = true, recordBtn = true;
		private int pressed;

		public bool Flat { get; set; }
		public bool BorderVisible { get; set; }
		public MousePtrEnum MousePointer { get; set; }
		public uint Color { get; set; }
		public bool Pause { get { return pause; } set { pause = value; Invalidate(); } }
		public bool PlayBtnEnabled { get { return playBtn; } set { playBtn = value; Invalidate(); } }
		public bool StopBtnEnabled { get { return stopBtn; } set { stopBtn = value; Invalidate(); } }
		public bool NextBtnEnabled { get { return nextBtn; } set { nextBtn = value; Invalidate(); } }
		public bool PreviousBtnEnabled { get { return previousBtn; } set { previousBtn = value; Invalidate(); } }
		public bool RecordBtnEnabled { get { return recordBtn; } set { recordBtn = value; Invalidate(); } }

		private static readonly int[] slots = { 5, 1, 3, 6, 4 };

		private int Code(int slot)
		{
			return slots[slot] == 1 && pause ? 2 : slots[slot];
		}

		private bool ButtonEnabled(int code)
		{
			bool[] on = { playBtn, playBtn, stopBtn, recordBtn, previousBtn, nextBtn };
			return Enabled && on[code - 1];
		}

		private Rectangle Area(int slot)
		{
			int w = Width / slots.Length;
			return new Rectangle(slot * w, 0, w - 1, Height - 1);
		}

		private int CodeAt(Point p)
		{
			for (int i = 0; i < slots.Length; i++)
				if (Area(i).Contains(p)) return Code(i);
			return 0;
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			for (int i = 0; i < slots.Length; i++)
				DrawButton(e.Graphics, Area(i), Code(i), ButtonEnabled(Code(i)), Code(i) == pressed, false);
			if (BorderVisible) e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1);
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			int code = CodeAt(e.Location);
			if (code == 0 || !ButtonEnabled(code)) return;
			pressed = code;
			Invalidate();
			Raise(s => s.MouseDown(code));
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			int code = pressed;
			pressed = 0;
			if (code == 0) return;
			Invalidate();
			Raise(s => s.MouseUp());
			if (CodeAt(e.Location) == code) Raise(s => s.MouseClick(code));
		}
	}
}
