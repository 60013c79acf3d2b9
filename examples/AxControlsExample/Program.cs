// A form hosting each ActiveX wrapper of AxCalvoLio and AxGarneRel; every event received is
// printed on standard output.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using AxCalvoLio;
using AxGarneRel;

static class Program
{
	static void Print(string text)
	{
		Console.WriteLine(text);
	}

	static T Add<T>(Form form, T control, int x, int y, int w, int h) where T : Control
	{
		((ISupportInitialize)control).BeginInit();
		control.SetBounds(x, y, w, h);
		form.Controls.Add(control);
		((ISupportInitialize)control).EndInit();
		return control;
	}

	[STAThread]
	static void Main()
	{
		Form form = new Form { Text = "ActiveX wrappers", ClientSize = new Size(700, 420) };

		AxNCTPlayButtonB2 playB = Add(form, new AxNCTPlayButtonB2(), 10, 10, 280, 27);
		playB.MouseDownEvent += (s, e) => Print("PlayButtonB2 MouseDown button=" + e.button);
		playB.MouseClickEvent += (s, e) => Print("PlayButtonB2 MouseClick button=" + e.button);
		playB.MouseUpEvent += (s, e) => Print("PlayButtonB2 MouseUp");
		playB.ChangeVolumeEvent += (s, e) => Print("PlayButtonB2 ChangeVolume volume=" + e.volume);

		AxNCTPlayButton2 play = Add(form, new AxNCTPlayButton2(), 300, 10, 200, 27);
		play.MouseDownEvent += (s, e) => Print("PlayButton2 MouseDown button=" + e.ctlButton);
		play.MouseClickEvent += (s, e) => Print("PlayButton2 MouseClick button=" + e.ctlButton);
		play.MouseUpEvent += (s, e) => Print("PlayButton2 MouseUp");

		AxNCTSliderB2 slider = Add(form, new AxNCTSliderB2(), 10, 50, 408, 15);
		slider.MouseDownEvent += (s, e) => Print("SliderB2 MouseDown");
		slider.ValueChange += (s, e) => Print("SliderB2 ValueChange value=" + e.value);
		slider.MouseUpEvent += (s, e) => Print("SliderB2 MouseUp Value=" + slider.Value);

		AxNCTTimeDisplay2 time = Add(form, new AxNCTTimeDisplay2(), 430, 40, 120, 40);

		AxVELRETORVolumeButtonA2 volumeA = Add(form, new AxVELRETORVolumeButtonA2(), 570, 40, 40, 40);
		volumeA.MouseDownEvent += (s, e) => Print("VolumeButtonA2 MouseDown inButton=" + e.inButton);
		volumeA.MouseClickEvent += (s, e) => Print("VolumeButtonA2 MouseClick inButton=" + e.inButton);
		volumeA.MouseUpEvent += (s, e) => Print("VolumeButtonA2 MouseUp");
		volumeA.ValueChange += (s, e) => Print("VolumeButtonA2 ValueChange value=" + e.value);

		AxVELRETORVolumeButtonB2 volumeB = Add(form, new AxVELRETORVolumeButtonB2(), 620, 50, 70, 20);
		volumeB.MouseDownEvent += (s, e) => Print("VolumeButtonB2 MouseDown");
		volumeB.MouseUpEvent += (s, e) => Print("VolumeButtonB2 MouseUp");
		volumeB.ValueChange += (s, e) => Print("VolumeButtonB2 ValueChange value=" + e.value);

		AxNCTStepButton2 step = Add(form, new AxNCTStepButton2(), 570, 90, 120, 25);
		step.MouseDownEvent += (s, e) => Print("StepButton2 MouseDown inButton=" + e.inButton);
		step.MouseClickEvent += (s, e) => Print("StepButton2 MouseClick inButton=" + e.inButton);
		step.MouseUpEvent += (s, e) => Print("StepButton2 MouseUp");
		step.ValueChange += (s, e) => Print("StepButton2 ValueChange value=" + e.value);

		AxNCTEqualizer2 equalizer = Add(form, new AxNCTEqualizer2(), 10, 90, 540, 150);
		equalizer.MouseDownEvent += (s, e) => Print("Equalizer2 MouseDown band=" + e.band);
		equalizer.ValueChange += (s, e) => Print("Equalizer2 ValueChange band=" + e.band);
		equalizer.MouseUpEvent += (s, e) => Print("Equalizer2 MouseUp");

		AxAudioVisualizationEx2 visualization = Add(form, new AxAudioVisualizationEx2(), 10, 250, 540, 160);

		// Feeds a changing two-tone signal to the visualization and the elapsed seconds to the time display.
		DateTime start = DateTime.Now;
		Timer timer = new Timer { Interval = 100 };
		timer.Tick += (s, e) =>
		{
			double t = (DateTime.Now - start).TotalSeconds;
			Array samples = new short[2048];
			for (int i = 0; i < 1024; i++)
			{
				double v = 8000 * Math.Sin(i * (0.05 + 0.04 * Math.Sin(t))) + 4000 * Math.Sin(i * 0.6);
				samples.SetValue((short)v, 2 * i);
				samples.SetValue((short)v, 2 * i + 1);
			}
			visualization.SendArray(ref samples);
			time.SetTime((int)t);
		};
		timer.Start();
		Application.Run(form);
	}
}
