// Stands in for the ActiveX time display of CalvoLio (coclass VELRETORTimeDisplay2): SetTime(seconds)
// shows hh:mm:ss and sets Hours, Minutes and Seconds.
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalvoLio;

namespace CalvoLioControls
{
	[Guid("569003F3-D8D3-41D5-9513-7CCCE93B4C88")]
	public class TimeDisplay2 : DesignControl<object>, INCTTimeDisplay2
	{
		private int hours, minutes, seconds, milliseconds;
		private uint displayColor = ToOle(System.Drawing.Color.Black), digitColor = ToOle(System.Drawing.Color.Lime);

		public BorderEnum BorderStyle { get; set; }
		public DigitEnum DigitStyle { get; set; }
		public bool ShowHours { get; set; }
		public bool ShowMinutes { get; set; }
		public bool ShowSeconds { get; set; }
		public bool ShowMilliseconds { get; set; }
		public bool ShowInscriptions { get; set; }
		public uint BorderColor { get; set; }
		public uint InscriptionsColor { get; set; }
		public int Hours { get { return hours; } set { hours = value; Invalidate(); } }
		public int Minutes { get { return minutes; } set { minutes = value; Invalidate(); } }
		public int Seconds { get { return seconds; } set { seconds = value; Invalidate(); } }
		public int Milliseconds { get { return milliseconds; } set { milliseconds = value; Invalidate(); } }
		public uint DisplayColor { get { return displayColor; } set { displayColor = value; Invalidate(); } }
		public uint DigitColor { get { return digitColor; } set { digitColor = value; Invalidate(); } }

		public void SetTime(int time)
		{
			hours = time / 3600;
			minutes = time / 60 % 60;
			seconds = time % 60;
			milliseconds = 0;
			Invalidate();
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			e.Graphics.Clear(FromOle(displayColor));
			using (Font font = new Font(FontFamily.GenericMonospace, Height / 2f, FontStyle.Bold, GraphicsUnit.Pixel))
				TextRenderer.DrawText(e.Graphics, string.Format("{0:00}:{1:00}:{2:00}", hours, minutes, seconds), font, ClientRectangle, FromOle(digitColor), TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
			DrawBorder(e.Graphics, BorderStyle, FromOle(BorderColor));
		}
	}
}
