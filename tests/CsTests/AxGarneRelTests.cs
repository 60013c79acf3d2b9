using System;
using System.Drawing;
using System.Linq;
using AxGarneRel;
using Xunit;

namespace CsTests
{
	public class AxGarneRelTests
	{
		// The bars, of 32, at whose foot the control that the wrapper hosts draws its lowest colour.
		static int[] LitBars(AxAudioVisualizationEx2 visualization, Array samples)
		{
			visualization.SendArray(ref samples);
			using (Bitmap bitmap = new Bitmap(visualization.Width, visualization.Height))
			{
				visualization.Controls[0].DrawToBitmap(bitmap, new Rectangle(0, 0, bitmap.Width, bitmap.Height));
				int lime = Color.Lime.ToArgb(), width = bitmap.Width / 32;
				return Enumerable.Range(0, 32).Where(b => bitmap.GetPixel(b * width + width / 2, bitmap.Height - 2).ToArgb() == lime).ToArray();
			}
		}

		[Fact]
		public void ToneSentShowsAtItsBarAndSilenceShowsNone()
		{
			AxAudioVisualizationEx2 visualization = AxCalvoLioTests.Host(new AxAudioVisualizationEx2(), 320, 100);
			// 1024 stereo frames at 44100 Hz: each of the 32 bars spans 16 bins of 43 Hz, bar 8 from 5512 Hz.
			Array tone = new short[2048], silence = new short[2048];
			for (int i = 0; i < 2048; i++) tone.SetValue((short)(8000 * Math.Sin(2 * Math.PI * 5857 * (i / 2) / 44100)), i);
			Assert.Equal(new[] { 8 }, LitBars(visualization, tone));
			Assert.Empty(LitBars(visualization, silence));
		}
	}
}
