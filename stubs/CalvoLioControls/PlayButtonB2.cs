// Stands in for the ActiveX play button "B" of CalvoLio (coclass VELRETORPlayButtonB2): play, pause,
// stop, record, previous/next and mute buttons and a volume strip. A click on a button raises
// MouseClick with its code (1 play, 2 pause, 3 stop, 4 record, 5 previous, 6 next, 7 mute) when
// its bit (code - 1) of EnableButtons is set; the strip raises ChangeVolume (0 to 100).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("8976D249-CDCD-4870-ACB3-2A46917794C5")]
	public class PlayButtonB2 : DesignControl<_INCTPlayButtonB2Events>, INCTPlayButtonB2
	{
		private BorderEnum borderStyle = BorderEnum.bLowered;
		private bool showButtonRecord = true, showPositionControls, showVolumeControls = true, mute;
		private uint borderColor;
		private byte enableButtons = 127;
		private int state = 3, volume = 100, pressed;
		private bool dragVolume;

		public BorderEnum BorderStyle { get { return borderStyle; } set { borderStyle = value; Invalidate(); } }
		public bool ShowButtonRecord { get { return showButtonRecord; } set { showButtonRecord = value; Invalidate(); } }
		public bool ShowPositionControls { get { return showPositionControls; } set { showPositionControls = value; Invalidate(); } }
		public bool ShowVolumeControls { get { return showVolumeControls; } set { showVolumeControls = value; Invalidate(); } }
		public uint BorderColor { get { return borderColor; } set { borderColor = value; Invalidate(); } }
		public byte EnableButtons { get { return enableButtons; } set { enableButtons = value; Invalidate(); } }
		public bool Mute { get { return mute; } set { mute = value; Invalidate(); } }

		/// <summary>Sets the volume shown by the strip; raises nothing.</summary>
		public void ChangeVolume(int Volume)
		{
			volume = Math.Max(0, Math.Min(100, Volume));
			Invalidate();
		}

		public void Play() { SetState(1); }
		public void Pause() { SetState(2); }
		public void Stop() { SetState(3); }
		public void Record() { SetState(4); }

		private void SetState(int code)
		{
			state = code;
			Invalidate();
		}

		private List<int> Codes()
		{
			List<int> codes = new List<int> { 1, 2, 3 };
			if (showButtonRecord) codes.Add(4);
			if (showPositionControls) { codes.Add(5); codes.Add(6); }
			codes.Add(7);
			return codes;
		}

		private Rectangle VolumeArea()
		{
			return showVolumeControls ? new Rectangle(Width - Width / 4, 2, Width / 4 - 3, Height - 4) : Rectangle.Empty;
		}

		private Rectangle ButtonArea(int index, int count)
		{
			int w = (Width - 2 - (showVolumeControls ? Width / 4 : 0)) / count;
			return new Rectangle(2 + index * w, 2, w - 1, Height - 4);
		}

		private int CodeAt(Point p)
		{
			List<int> codes = Codes();
			for (int i = 0; i < codes.Count; i++)
				if (ButtonArea(i, codes.Count).Contains(p)) return codes[i];
			return 0;
		}

		private bool ButtonEnabled(int code)
		{
			return Enabled && (enableButtons & (1 << (code - 1))) != 0;
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			List<int> codes = Codes();
			for (int i = 0; i < codes.Count; i++)
				DrawButton(g, ButtonArea(i, codes.Count), codes[i], ButtonEnabled(codes[i]), codes[i] == state || codes[i] == pressed || (codes[i] == 7 && mute), mute);
			Rectangle v = VolumeArea();
			if (!v.IsEmpty)
			{
				g.FillRectangle(SystemBrushes.Window, v);
				g.FillRectangle(Brushes.SeaGreen, v.X, v.Y, v.Width * volume / 100, v.Height);
				g.DrawRectangle(Pens.Gray, v);
			}
			DrawBorder(g, borderStyle, FromOle(borderColor));
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (VolumeArea().Contains(e.Location)) { dragVolume = true; SetVolumeAt(e.X); return; }
			int code = CodeAt(e.Location);
			if (code == 0 || !ButtonEnabled(code)) return;
			pressed = code;
			Invalidate();
			Raise(s => s.MouseDown(code));
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (dragVolume) SetVolumeAt(e.X);
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (dragVolume) { dragVolume = false; return; }
			int code = pressed;
			pressed = 0;
			if (code == 0) return;
			Invalidate();
			Raise(s => s.MouseUp());
			if (CodeAt(e.Location) != code) return;
			if (code == 7) mute = !mute;
			else if (code <= 4) state = code;
			Raise(s => s.MouseClick(code));
		}

		private void SetVolumeAt(int x)
		{
			Rectangle v = VolumeArea();
			int value = Scale(x - v.X, v.Width, 0, 100);
			if (value == volume) return;
			volume = value;
			Invalidate();
			Raise(s => s.ChangeVolume(value));
		}
	}
}
