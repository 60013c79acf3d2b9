using System;
using Xunit;

namespace CsTests
{
    // 003_PrireTec's job: the 12-band equalizer of AudioTransform2 through the PrireTec types.
    public class PrireTecTests
    {
        private static short[] Tone(double hz, int rate, int channels, double seconds)
        {
            short[] s = new short[(int)(rate * seconds) * channels];
            for (int i = 0; i < s.Length; i++) s[i] = (short)(10000 * Math.Sin(2 * Math.PI * hz * (i / channels) / rate));
            return s;
        }

        private static double Rms(Array a)
        {
            double sum = 0;
            foreach (object v in a) sum += Convert.ToDouble(v) * Convert.ToDouble(v);
            return Math.Sqrt(sum / Math.Max(1, a.Length));
        }

        [Fact]
        public void EqualizerRaises1kHzBy12dBAndLeaves125Hz()
        {
            PrireTec.AudioTransform2Class eq = new PrireTec.AudioTransform2Class();
            eq.ArrayFrequency = 44100;
            Array gains = new float[12], freqs = new float[] { 31, 62, 125, 250, 500, 1000, 2000, 4000, 6000, 9000, 12000, 16000 };
            gains.SetValue(12f, 5);
            Func<double, double> gain = hz =>
            {
                Array a = Tone(hz, 44100, 1, 1);
                double before = Rms(a);
                eq.Equalizer(ref a, ref gains, ref freqs);
                return Rms(a) / before;
            };
            Assert.InRange(gain(1000), 3.5, 4.5);
            Assert.InRange(gain(125), 0.9, 1.1);
        }
    }
}
