using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Reflection;
using System.Windows.Forms;
using AxCalvoLio;
using Xunit;

// Forms are made on the test threads, and Mono's text measuring is not safe across threads.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CsTests
{
	public class AxCalvoLioTests
	{
		// Hosts the wrapper the way the recorder's designer does: added to a form between BeginInit and EndInit.
		internal static T Host<T>(T wrapper, int width, int height) where T : Control
		{
			Form form = new Form();
			((ISupportInitialize)wrapper).BeginInit();
			wrapper.SetBounds(0, 0, width, height);
			form.Controls.Add(wrapper);
			((ISupportInitialize)wrapper).EndInit();
			return wrapper;
		}

		// Mouse input to the hosted control, as Windows Forms delivers it.
		static void Mouse(Control wrapper, string what, int x, int y)
		{
			typeof(Control).GetMethod("OnMouse" + what, BindingFlags.Instance | BindingFlags.NonPublic)
				.Invoke(wrapper.Controls[0], new object[] { new MouseEventArgs(MouseButtons.Left, 1, x, y, 0) });
		}

		[Fact]
		public void RecordAreaClickReachesMouseClickEventWithButton4()
		{
			AxNCTPlayButtonB2 play = Host(new AxNCTPlayButtonB2(), 280, 27);
			List<int> clicks = new List<int>();
			play.MouseClickEvent += (s, e) => clicks.Add(e.button);
			Mouse(play, "Down", 145, 13);
			Mouse(play, "Up", 145, 13);
			Assert.Equal(new[] { 4 }, clicks);
			play.EnableButtons = 127 - 8;
			Mouse(play, "Down", 145, 13);
			Mouse(play, "Up", 145, 13);
			Assert.Equal(new[] { 4 }, clicks);
		}

		[Fact]
		public void EqualizerBandChangeReachesValueChangeAndBandsReadBack()
		{
			AxNCTEqualizer2 equalizer = Host(new AxNCTEqualizer2(), 600, 150);
			List<int> changed = new List<int>();
			equalizer.ValueChange += (s, e) => changed.Add(e.band);
			Mouse(equalizer, "Down", 225, 0);
			Mouse(equalizer, "Up", 225, 0);
			Assert.Equal(new[] { 5 }, changed);
			Assert.Equal(12f, equalizer.Band5);
			PropertyInfo[] bands = new PropertyInfo[12];
			for (int i = 0; i < 12; i++)
			{
				bands[i] = typeof(AxNCTEqualizer2).GetProperty("Band" + (i + 1));
				bands[i].SetValue(equalizer, (float)(i - 6));
			}
			for (int i = 0; i < 12; i++) Assert.Equal((float)(i - 6), bands[i].GetValue(equalizer));
		}

		[Fact]
		public void SetTimeSplitsSecondsIntoHoursMinutesSeconds()
		{
			AxNCTTimeDisplay2 time = Host(new AxNCTTimeDisplay2(), 120, 40);
			time.SetTime(3725);
			Assert.Equal(new[] { 1, 2, 5 }, new[] { time.Hours, time.Minutes, time.Seconds });
		}

		[Fact]
		public void SliderDragRaisesMouseDownThenMouseUpWithNewValue()
		{
			AxNCTSliderB2 slider = Host(new AxNCTSliderB2(), 408, 15);
			List<string> events = new List<string>();
			slider.MouseDownEvent += (s, e) => events.Add("down");
			slider.ValueChange += (s, e) => events.Add("change");
			slider.MouseUpEvent += (s, e) => events.Add("up " + slider.Value);
			Mouse(slider, "Down", 4, 7);
			Mouse(slider, "Move", 204, 7);
			Mouse(slider, "Up", 204, 7);
			Assert.Equal(new[] { "down", "change", "up 500" }, events);
		}

		[Fact]
		public void MemberUsedBeforeTheControlExistsThrows()
		{
			AxNCTTimeDisplay2 time = new AxNCTTimeDisplay2();
			Exception e = Record.Exception(() => time.SetTime(1));
			Assert.IsType(typeof(AxNCTTimeDisplay2).BaseType.GetNestedType("InvalidActiveXStateException"), e);
		}
	}
}
