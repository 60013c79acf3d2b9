// Stands in for the common part of the design ActiveX controls of CalvoLio (play buttons, sliders,
// equalizer, time display, volume and step buttons): a plain Windows Forms control that keeps the
// event sinks handed to it by AxHost.ConnectionPointCookie (Advise/Unadvise) and calls them.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	public abstract class DesignControl<TEvents> : Control where TEvents : class
	{
		private readonly List<TEvents> sinks = new List<TEvents>();

		protected DesignControl()
		{
			DoubleBuffered = true;
			SetStyle(ControlStyles.ResizeRedraw, true);
		}

		public void Advise(object sink)
		{
			sinks.Add((TEvents)sink);
		}

		public void Unadvise(object sink)
		{
			sinks.Remove((TEvents)sink);
		}

		protected void Raise(Action<TEvents> call)
		{
			foreach (TEvents sink in sinks.ToArray()) call(sink);
		}

		public void Register(string bstrUser, string bstrPassword)
		{
		}

		public void _OnTimer()
		{
			Invalidate();
		}

		protected static Color FromOle(uint color)
		{
			return ColorTranslator.FromOle((int)color);
		}

		protected static uint ToOle(Color color)
		{
			return (uint)ColorTranslator.ToOle(color);
		}

		/// <summary>Value of min..max at position pos along length pixels.</summary>
		protected static int Scale(int pos, int length, int min, int max)
		{
			if (length <= 0) return min;
			return Math.Max(min, Math.Min(max, min + (int)Math.Round((double)pos * (max - min) / length)));
		}

		protected void DrawBorder(Graphics g, BorderEnum style, Color color)
		{
			Rectangle r = ClientRectangle;
			if (style == BorderEnum.bSingle) g.DrawRectangle(new Pen(color), 0, 0, r.Width - 1, r.Height - 1);
			else if (style == BorderEnum.bLowered) ControlPaint.DrawBorder3D(g, r, Border3DStyle.SunkenOuter);
			else if (style == BorderEnum.bRaised) ControlPaint.DrawBorder3D(g, r, Border3DStyle.RaisedInner);
		}

		/// <summary>Draws a transport button: 1 play, 2 pause, 3 stop, 4 record, 5 previous, 6 next, 7 mute.</summary>
		protected static void DrawButton(Graphics g, Rectangle r, int code, bool enabled, bool down, bool muted)
		{
			ControlPaint.DrawButton(g, r, down ? ButtonState.Pushed : ButtonState.Normal);
			Brush b = enabled ? (code == 4 ? Brushes.Red : Brushes.Black) : Brushes.Gray;
			int s = Math.Max(2, Math.Min(r.Width, r.Height) / 3), x = r.X + r.Width / 2, y = r.Y + r.Height / 2;
			switch (code)
			{
				case 1: g.FillPolygon(b, new[] { new Point(x - s / 2, y - s), new Point(x - s / 2, y + s), new Point(x + s, y) }); break;
				case 2: g.FillRectangle(b, x - s, y - s, s * 2 / 3, s * 2); g.FillRectangle(b, x + s / 3, y - s, s * 2 / 3, s * 2); break;
				case 3: g.FillRectangle(b, x - s, y - s, s * 2, s * 2); break;
				case 4: g.FillEllipse(b, x - s, y - s, s * 2, s * 2); break;
				case 5: g.FillPolygon(b, new[] { new Point(x + s, y - s), new Point(x + s, y + s), new Point(x - s / 2, y) }); g.FillRectangle(b, x - s, y - s, 2, s * 2); break;
				case 6: g.FillPolygon(b, new[] { new Point(x - s, y - s), new Point(x - s, y + s), new Point(x + s / 2, y) }); g.FillRectangle(b, x + s - 1, y - s, 2, s * 2); break;
				case 7:
					g.FillPolygon(b, new[] { new Point(x - s, y - s / 2), new Point(x - s / 3, y - s / 2), new Point(x + s / 2, y - s), new Point(x + s / 2, y + s), new Point(x - s / 3, y + s / 2), new Point(x - s, y + s / 2) });
					if (muted) g.DrawLine(new Pen(Color.Red, 2), x - s, y + s, x + s, y - s);
					break;
			}
		}
	}
}
