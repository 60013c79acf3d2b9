// Stands in for the AudioTransform2 COM class (PrireTec.AudioTransform2Class), which cannot be
// created without COM. Channel split and join, mono/stereo, mixing and the 12-band equalizer work
// on the interleaved Short arrays the recorder passes; the other effects are not used by the
// program and throw NotSupportedException.
using System;
using System.Runtime.InteropServices;

namespace PrireTec
{
    [Guid("5AD31A03-9136-4C8E-AAA8-121B20B5EA66")]
    [ClassInterface(ClassInterfaceType.None)]
    public class AudioTransform2Class : IAudioTransform2, AudioTransform2, _IAudioTransform2Events_Event
    {
        public event _IAudioTransform2Events_TransformBlockEventHandler TransformBlock;
        public event _IAudioTransform2Events_EndTransformEventHandler EndTransform;

        private int frequency = 44100;
        private int channels = 2;

        /// <summary>Sample rate of the arrays, used by the filters.</summary>
        public virtual int ArrayFrequency
        {
            get { return frequency; }
            set { frequency = value; }
        }

        public virtual int ArrayChannels
        {
            get { return channels; }
            set { channels = value; }
        }

        public virtual void Register(string strUser, string strPassword)
        {
        }

        public virtual Array GetLeftStereoChannel(ref Array StereoArray)
        {
            return Channel(StereoArray, 0);
        }

        public virtual Array GetRightStereoChannel(ref Array StereoArray)
        {
            return Channel(StereoArray, 1);
        }

        public virtual Array MakeStereoFromArrays(ref Array LeftArray, ref Array RightArray)
        {
            short[] l = Samples(LeftArray), r = Samples(RightArray);
            short[] s = new short[2 * Math.Max(l.Length, r.Length)];
            for (int i = 0; i < l.Length; i++) s[2 * i] = l[i];
            for (int i = 0; i < r.Length; i++) s[2 * i + 1] = r[i];
            return s;
        }

        public virtual Array MakeStereoFromMono(ref Array MonoArray)
        {
            return MakeStereoFromArrays(ref MonoArray, ref MonoArray);
        }

        public virtual Array MakeMonoFromStereo(ref Array StereoArray)
        {
            short[] s = Samples(StereoArray), m = new short[s.Length / 2];
            for (int i = 0; i < m.Length; i++) m[i] = (short)((s[2 * i] + s[2 * i + 1]) / 2);
            return m;
        }

        public virtual Array MixArrays(ref Array InpArray1, float Ampl1, ref Array InpArray2, float Amp2)
        {
            short[] a = Samples(InpArray1), b = Samples(InpArray2);
            short[] m = new short[Math.Max(a.Length, b.Length)];
            for (int i = 0; i < m.Length; i++)
                m[i] = Clip((i < a.Length ? a[i] * Ampl1 : 0) + (i < b.Length ? b[i] * Amp2 : 0));
            return m;
        }

        public virtual void MixStereoChannels(ref Array WavArray, float LLAmp, float LRAmp, float RLAmp, float RRAmp)
        {
            short[] s = Samples(WavArray);
            for (int i = 0; i + 1 < s.Length; i += 2)
            {
                float l = s[i], r = s[i + 1];
                s[i] = Clip(l * LLAmp + r * LRAmp);
                s[i + 1] = Clip(l * RLAmp + r * RRAmp);
            }
            WavArray = s;
        }

        public virtual Array DuplicateArray(ref Array WavArray)
        {
            return (short[])Samples(WavArray).Clone();
        }

        /// <summary>
        /// Applies one peaking filter per band (gain in dB at the centre frequency in Hz, one
        /// octave wide) to a single channel at ArrayFrequency; the recorder splits stereo first.
        /// </summary>
        public virtual void Equalizer(ref Array WavArray, ref Array dbGainArray, ref Array FreqArray)
        {
            double[] x = new double[WavArray.Length];
            for (int i = 0; i < x.Length; i++) x[i] = Convert.ToDouble(WavArray.GetValue(i));
            int bands = Math.Min(dbGainArray.Length, FreqArray.Length);
            for (int b = 0; b < bands; b++)
            {
                double gain = Convert.ToDouble(dbGainArray.GetValue(b)), f0 = Convert.ToDouble(FreqArray.GetValue(b));
                if (gain == 0 || f0 <= 0 || f0 >= frequency / 2.0) continue;
                // Peaking biquad (Audio EQ Cookbook), bandwidth one octave.
                double a = Math.Pow(10, gain / 40), w = 2 * Math.PI * f0 / frequency;
                double alpha = Math.Sin(w) * Math.Sinh(Math.Log(2) / 2 * w / Math.Sin(w));
                double a0 = 1 + alpha / a;
                double b0 = (1 + alpha * a) / a0, b1 = -2 * Math.Cos(w) / a0, b2 = (1 - alpha * a) / a0, a2 = (1 - alpha / a) / a0;
                double x1 = 0, x2 = 0, y1 = 0, y2 = 0;
                for (int i = 0; i < x.Length; i++)
                {
                    double y = b0 * x[i] + b1 * x1 + b2 * x2 - b1 * y1 - a2 * y2;
                    x2 = x1; x1 = x[i]; y2 = y1; y1 = y;
                    x[i] = y;
                }
                if (TransformBlock != null) TransformBlock(100 * (b + 1) / bands);
            }
            short[] s = new short[x.Length];
            for (int i = 0; i < s.Length; i++) s[i] = Clip(x[i]);
            WavArray = s;
            if (EndTransform != null) EndTransform();
        }

        public virtual float PercentToDB(float PercentValue)
        {
            return (float)(20 * Math.Log10(PercentValue / 100.0));
        }

        public virtual float DBToPercent(float dbValue)
        {
            return (float)(100 * Math.Pow(10, dbValue / 20.0));
        }

        public virtual void CancelTransform()
        {
        }

        public virtual void Resample(ref Array WavArray, float Rate) { throw Unused(); }
        public virtual void PitchShift(ref Array WavArray, float Rate) { throw Unused(); }
        public virtual void TimeStretch(ref Array WavArray, float Rate) { throw Unused(); }
        public virtual void AddNoise(ref Array WavArray, float dbNoiseLevel, int NoiseType) { throw Unused(); }
        public virtual void TrimLeft(ref Array WavArray, float dbTrimLevel, float FadeTime) { throw Unused(); }
        public virtual void TrimRight(ref Array WavArray, float dbTrimLevel, float FadeTime) { throw Unused(); }
        public virtual void DeleteSilence(ref Array WavArray, float dbThreshold, float AttackTime, float ReleaseTime) { throw Unused(); }
        public virtual void Silence(ref Array WavArray) { throw Unused(); }
        public virtual void Reverse(ref Array WavArray) { throw Unused(); }
        public virtual void Invert(ref Array WavArray) { throw Unused(); }
        public virtual void Amplify(ref Array WavArray, float Amp) { throw Unused(); }
        public virtual void Fade(ref Array WavArray, float AmpLeft, float AmpRight) { throw Unused(); }
        public virtual void Normalize(ref Array WavArray, float Normalization, bool DCBiasAdjust) { throw Unused(); }
        public virtual void Vibrato(ref Array WavArray, float SweepDepth, float SweepFrequency, float SweepPhase) { throw Unused(); }
        public virtual void Envelope(ref Array WavArray, ref Array EnvelopeArray) { throw Unused(); }
        public virtual void Compressor(ref Array WavArray, float dbThreshold, float CompressionRate, float RMSTime) { throw Unused(); }
        public virtual void Expander(ref Array WavArray, float dbThreshold, float ExpansionRate, float RMSTime) { throw Unused(); }
        public virtual void Delay(ref Array WavArray, float DelayTime, float MixDepth, float FeedBackGain) { throw Unused(); }
        public virtual void Flanger(ref Array WavArray, float DelayRate, float MixDepth, float FeedBackGain, float SweepDepth, float SweepRate, float SweepPhase) { throw Unused(); }
        public virtual void Chorus(ref Array WavArray, float DelayRate, float MixDepth, float FeedBackGain, float SweepDepth, float SweepRate, float SweepPhase) { throw Unused(); }
        public virtual void Phaser(ref Array WavArray, float DelayTime, float MixDepth, float FeedBackGain) { throw Unused(); }
        public virtual void Reverb(ref Array WavArray, float DelayTime, float MixDepth, float FeedBackGain, float ReverbrationGain, float ReverbrationFrequency, int nTapDelay) { throw Unused(); }
        public virtual void LowPassFilter(ref Array WavArray, float Frequency, float Steepness) { throw Unused(); }
        public virtual void HighPassFilter(ref Array WavArray, float Frequency, float Steepness) { throw Unused(); }
        public virtual void BandPassFilter(ref Array WavArray, float Frequency, float Steepness) { throw Unused(); }
        public virtual void NotchFilter(ref Array WavArray, float Frequency, float Steepness) { throw Unused(); }
        public virtual void PeakEQFilter(ref Array WavArray, float dbGain, float Frequency, float Steepness) { throw Unused(); }
        public virtual void LowShelfFilter(ref Array WavArray, float dbGain, float Frequency, float Steepness) { throw Unused(); }
        public virtual void HighShelfFilter(ref Array WavArray, float dbGain, float Frequency, float Steepness) { throw Unused(); }
        public virtual void FFTFilter(ref Array WavArray, ref Array FFTArray) { throw Unused(); }
        public virtual void FIRFilter(ref Array WavArray, ref Array FreqArray, ref Array dbGainArray, ref Array WeightArray, int Quality) { throw Unused(); }
        public virtual Array FFTPower(ref Array WavArray) { throw Unused(); }
        public virtual Array FFTPhase(ref Array WavArray) { throw Unused(); }

        private static Exception Unused()
        {
            return new NotSupportedException("This transform is not used by the program.");
        }

        private static Array Channel(Array stereo, int index)
        {
            short[] s = Samples(stereo), c = new short[s.Length / 2];
            for (int i = 0; i < c.Length; i++) c[i] = s[2 * i + index];
            return c;
        }

        private static short[] Samples(Array a)
        {
            short[] s = a as short[];
            if (s != null) return s;
            s = new short[a.Length];
            for (int i = 0; i < s.Length; i++) s[i] = Convert.ToInt16(a.GetValue(i));
            return s;
        }

        private static short Clip(double v)
        {
            return (short)Math.Max(short.MinValue, Math.Min(short.MaxValue, Math.Round(v)));
        }
    }
}
