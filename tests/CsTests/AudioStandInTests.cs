using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using NCTAUDIOFILE2Lib;
using NCTAUDIOINFORMATION2Lib;
using NCTAUDIOPLAYER2Lib;
using NCTAUDIORECORD2Lib;
using Xunit;

namespace CsTests
{
    // One class: the recorder and player tests set process-wide environment variables.
    public class AudioStandInTests
    {
        private static readonly string Dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "audio-tests")).FullName;

        private static short[] Tone(double hz, int rate, int channels, double seconds)
        {
            short[] s = new short[(int)(rate * seconds) * channels];
            for (int i = 0; i < s.Length; i++) s[i] = (short)(10000 * Math.Sin(2 * Math.PI * hz * (i / channels) / rate));
            return s;
        }

        // Goertzel power of the first channel at one frequency.
        private static double Power(Array a, int rate, int channels, double hz)
        {
            double c = 2 * Math.Cos(2 * Math.PI * hz / rate), s1 = 0, s2 = 0;
            for (int i = 0; i < a.Length; i += channels)
            {
                double s0 = Convert.ToDouble(a.GetValue(i)) + c * s1 - s2;
                s2 = s1;
                s1 = s0;
            }
            return s1 * s1 + s2 * s2 - c * s1 * s2;
        }

        private static double Rms(Array a)
        {
            double sum = 0;
            foreach (object v in a) sum += Convert.ToDouble(v) * Convert.ToDouble(v);
            return Math.Sqrt(sum / Math.Max(1, a.Length));
        }

        private static string WriteFile(AudioFile2Class file, string name, short[] samples)
        {
            string path = Path.Combine(Dir, name);
            file.CreateFile(path, FormatTypeConstants.FormatTypeWAV);
            file.WriteFile(samples);
            file.CloseFile();
            Assert.Equal(0, file.LastErrorNum);
            return path;
        }

        [Theory]
        [InlineData("wav")] [InlineData("alaw")] [InlineData("ulaw")] [InlineData("adpcm")] [InlineData("gsm")] [InlineData("g721")]
        [InlineData("g723")] [InlineData("g726")] [InlineData("vox")] [InlineData("raw")] [InlineData("mp3")] [InlineData("mp2")]
        [InlineData("ogg")] [InlineData("wma")]
        public void EachFormatFamilyKeepsLengthAndTone(string family)
        {
            AudioFile2Class file = new AudioFile2Class();
            switch (family)
            {
                case "wav": file.SetFormatPCM(FrequencyConstants.FREQUENCY_22050, ChannelsConstants.CHANNELS_STEREO, BitsPerSampleConstants.NCT_BS_16); break;
                case "alaw": file.SetFormatALAW(FrequencyConstants.FREQUENCY_8000, ChannelsConstants.CHANNELS_MONO); break;
                case "ulaw": file.SetFormatULAW(FrequencyConstants.FREQUENCY_8000, ChannelsConstants.CHANNELS_STEREO); break;
                case "adpcm": file.SetFormatADPCM(FrequencyConstants.FREQUENCY_22050, ChannelsConstants.CHANNELS_STEREO); break;
                case "gsm": file.SetFormatGSM(FrequencyConstants.FREQUENCY_8000); break;
                case "g721": file.SetFormatG721(FrequencyConstants.FREQUENCY_8000); break;
                case "g723": file.SetFormatG723(FrequencyConstants.FREQUENCY_8000, (BitsPerSampleConstants)3); break;
                case "g726": file.SetFormatG726(FrequencyConstants.FREQUENCY_16000, BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_5); break;
                case "vox": file.SetFormatVOX(FrequencyConstants.FREQUENCY_8000); break;
                case "raw": file.SetFormatRAW(RawTypeCompressConstants.NCT_RAW_TYPE_MS_ADPCM, FrequencyConstants.FREQUENCY_22050, ChannelsConstants.CHANNELS_MONO, BitsPerSampleConstants.NCT_BS_16); break;
                case "mp3": file.SetFormatMP3Ex(new AudioFile2LameEncClass()); break;
                case "mp2": file.SetFormatMP2(FrequencyConstants.FREQUENCY_44100, BitrateConstants.BITRATE_128, ChannelsConstants.CHANNELS_STEREO); break;
                case "ogg": file.SetFormatOggVorbis(FrequencyConstants.FREQUENCY_44100, ChannelsConstants.CHANNELS_STEREO, BitrateConstants.BITRATE_128, 0, 0, -1); break;
                case "wma": file.WmaFormatEnabled = true; file.SetFormatWMA(28); break;
            }
            Assert.Equal(0, file.LastErrorNum);
            int rate = file.ArrayFrequency, channels = file.ArrayChannels;
            string path = WriteFile(file, "tone." + family, Tone(1000, rate, channels, 1));

            file.OpenFile(path, FormatTypeConstants.FormatTypeWAV, FlagOpen.FlagReadOpen);
            Assert.Equal(0, file.LastErrorNum);
            Assert.InRange(file.nSamples, rate * 0.97, rate * 1.06);
            Array back = file.ReadFile(file.nSamples);
            file.CloseFile();
            foreach (double other in new[] { 250.0, 500, 1500, 2000, 3000 })
                Assert.True(Power(back, rate, channels, 1000) > 10 * Power(back, rate, channels, other), family + " at " + other + " Hz");
        }

        [Fact]
        public void RecorderDeliversTheInputWavAndItsHighPassWeakens50Hz()
        {
            AudioFile2Class file = new AudioFile2Class();
            file.SetFormatPCM(FrequencyConstants.FREQUENCY_8000, ChannelsConstants.CHANNELS_MONO, BitsPerSampleConstants.NCT_BS_16);
            short[] input = Tone(50, 8000, 1, 1);
            Environment.SetEnvironmentVariable("STANDIN_INPUT_WAV", WriteFile(file, "input.wav", input));
            Func<bool, short[]> record = highPass =>
            {
                AudioRecord2Class rec = new AudioRecord2Class();
                List<short> got = new List<short>();
                rec.EndArrayRecord += n => got.AddRange((short[])rec.ReceiveArray());
                rec.SetFormatArray(8000, 1);
                rec.BufferSize = rec.SecToSamples(100);
                rec.HighPassFilterEnabled = highPass;
                rec.HighPassFilterFrequency = 400;
                rec.StartDevice();
                Thread.Sleep(700);
                rec.StopDevice();
                for (Array a = rec.ReceiveArray(); a.Length > 0; a = rec.ReceiveArray()) got.AddRange((short[])a);
                return got.ToArray();
            };
            short[] plain = record(false), filtered = record(true);
            Environment.SetEnvironmentVariable("STANDIN_INPUT_WAV", null);

            Assert.InRange(plain.Length, 4000, 8000);
            Assert.Equal(input.Take(plain.Length), plain);
            Assert.True(Rms(filtered) < Rms(plain) / 4);
        }

        [Fact]
        public void PlayerWritesWhatItWasSentAndEndsPlay()
        {
            string output = Path.Combine(Dir, "played.wav");
            File.Delete(output);
            Environment.SetEnvironmentVariable("STANDIN_OUTPUT_WAV", output);
            AudioPlayer2Class player = new AudioPlayer2Class();
            ManualResetEvent ended = new ManualResetEvent(false);
            player.EndPlay += () => ended.Set();
            short[] tone = Tone(440, 8000, 1, 0.3);
            player.SetFormatArray(8000, 1);
            player.StartDevice();
            player.SendArray(tone);
            Assert.True(ended.WaitOne(5000));
            Environment.SetEnvironmentVariable("STANDIN_OUTPUT_WAV", null);

            AudioFile2Class file = new AudioFile2Class();
            file.OpenFile(output, FormatTypeConstants.FormatTypeWAV, FlagOpen.FlagReadOpen);
            Assert.Equal(tone, file.ReadFile(10000));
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

        [Fact]
        public void InformationGivesDurationAndTagsOrAnErrorForAMissingFile()
        {
            AudioFile2Class file = new AudioFile2Class();
            file.SetFormatMP3Ex(new AudioFile2LameEncClass());
            string path = WriteFile(file, "info.mp3", Tone(1000, 44100, 2, 2));
            AudioInformation2Class info = new AudioInformation2Class();
            Assert.True(info.GetAudioInformation(path));
            Assert.InRange(info.Duration, 1950, 2100);
            info.Title = "Morning";
            Assert.True(info.SetAudioInformation(path));
            AudioInformation2Class again = new AudioInformation2Class();
            again.GetAudioInformation(path);
            Assert.Equal("Morning", again.Title);

            Assert.False(info.GetAudioInformation(Path.Combine(Dir, "missing.mp3")));
            Assert.True(info.LastErrorNum < 0);
            Assert.Equal(0, info.Duration);
        }
    }
}
