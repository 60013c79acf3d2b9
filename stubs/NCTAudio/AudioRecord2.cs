// Stands in for the NCT AudioRecord2 COM library (NCTAUDIORECORD2Lib): one input device with a
// few sources kept in memory. Its signal is the WAV file named by the environment variable
// STANDIN_INPUT_WAV (converted to the array format), else silence, delivered in real time.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Threading;
using NCTAudio;

namespace NCTAUDIORECORD2Lib
{
    public delegate void _IAudioRecord2Events_EndArrayRecordEventHandler(int nArray);

    public delegate void _IAudioRecord2Events_TimerEventHandler(int CurrentSamples, int LevelLeft, int LevelRight);

    public delegate void _IAudioRecord2Events_GainChangeEventHandler(int newVolume);

    /// <summary>
    /// While started, a worker thread produces the signal at the array rate. Every BufferSize
    /// samples it queues a buffer for ReceiveArray and raises EndArrayRecord; every 100 ms it
    /// raises Timer, and GainChange when the AGC changed the gain. Events run on the thread that
    /// called StartDevice (through its SynchronizationContext, i.e. the form's UI thread), or on
    /// the worker when that thread has none.
    /// </summary>
    public class AudioRecord2Class
    {
        public event _IAudioRecord2Events_EndArrayRecordEventHandler EndArrayRecord;
        public event _IAudioRecord2Events_TimerEventHandler Timer;
        public event _IAudioRecord2Events_GainChangeEventHandler GainChange;

        private static readonly string[] sources = { "Microphone", "Line In", "CD Audio", "Stereo Mix" };
        private static readonly string[][] switches = { new[] { "Microphone Boost", "Mono" }, new[] { "Mono" }, new string[0], new string[0] };
        private readonly int[] volume = { 32768, 32768, 32768, 32768 };
        private readonly short[] balance = { 50, 50, 50, 50 };
        private readonly bool[] selected = { true, false, false, false };
        private readonly bool[][] advanced = { new bool[2], new bool[1], new bool[0], new bool[0] };

        private readonly Queue<short[]> queue = new Queue<short[]>();
        private SynchronizationContext context;
        private int freq = 44100, channels = 2, session, arrays, fill;
        private long produced, signalPos;
        private short[] signal, pending;
        private Ring recent;
        private Biquad notch, highPass, lowPass;
        private double gain = 1;
        private bool running, gainChanged;

        public int LastErrorNum { get; private set; }
        public short devInput { get; set; }
        public short srcInput { get; set; }
        /// <summary>Samples per channel in each buffer.</summary>
        public int BufferSize { get; set; } = 22050;
        public bool NotchFilterEnabled { get; set; }
        public int NotchFilterFrequency { get; set; } = 50;
        public bool HighPassFilterEnabled { get; set; }
        public int HighPassFilterFrequency { get; set; } = 100;
        public bool LowPassFilterEnabled { get; set; }
        public int LowPassFilterFrequency { get; set; } = 10000;
        public bool AGCEnabled { get; set; }
        /// <summary>AGC window in dB below full scale, and the milliseconds it takes to move the gain 6 dB.</summary>
        public int AGCHighLevel { get; set; } = -6;
        public int AGCLowLevel { get; set; } = -20;
        public int AGCAttackTime { get; set; } = 50;

        public void Register(string strUser, string strPassword)
        {
        }

        /// <summary>Highest device index; the recorder loops from 0 up to it.</summary>
        public short devInputCount
        {
            get { return 0; }
        }

        public string devInputName
        {
            get { return devInput <= 0 ? "Sound input" : ""; }
        }

        public bool devSrcEnabled
        {
            get { return devInput <= 0; }
        }

        public short srcInputCount
        {
            get { return (short)sources.Length; }
        }

        private bool Src
        {
            get { return srcInput >= 0 && srcInput < sources.Length; }
        }

        public string srcInputName
        {
            get { return Src ? sources[srcInput] : ""; }
        }

        public bool srcVolumeEnabled
        {
            get { return Src; }
        }

        public bool srcVolumeBalanceEnabled
        {
            get { return Src; }
        }

        public bool srcSelectEnabled
        {
            get { return Src; }
        }

        /// <summary>0 to 65535.</summary>
        public int srcVolume
        {
            get { return Src ? volume[srcInput] : 0; }
            set { if (Src) volume[srcInput] = Math.Max(0, Math.Min(65535, value)); }
        }

        /// <summary>0 (left) to 100 (right).</summary>
        public short srcVolumeBalance
        {
            get { return Src ? balance[srcInput] : (short)0; }
            set { if (Src) balance[srcInput] = (short)Math.Max(0, Math.Min(100, (int)value)); }
        }

        /// <summary>One source records at a time: selecting one deselects the others.</summary>
        public bool srcSelect
        {
            get { return Src && selected[srcInput]; }
            set
            {
                if (!Src) return;
                if (value) Array.Clear(selected, 0, selected.Length);
                selected[srcInput] = value;
            }
        }

        /// <summary>Advanced switches of the current source; -1 for an index that is not a source.</summary>
        public int srcAdvancedCount
        {
            get { return Src ? switches[srcInput].Length : -1; }
        }

        public string srcAdvancedName(int index)
        {
            return switches[srcInput][index];
        }

        public bool srcAdvancedValue(int index)
        {
            return advanced[srcInput][index];
        }

        public void srcAdvancedSetValue(int index, bool value)
        {
            advanced[srcInput][index] = value;
        }

        public void SetFormatArray(int Frequency, int Channels)
        {
            lock (queue)
            {
                // A live input goes on where it was: the position carries over to the new rate.
                signalPos = signalPos * Frequency / freq;
                freq = Frequency;
                channels = Channels;
                signal = null;
                notch = highPass = lowPass = null;
            }
        }

        public int SecToSamples(int Milliseconds)
        {
            return (int)((long)Milliseconds * freq / 1000);
        }

        public int SamplesToSec(long Samples)
        {
            return (int)(Samples / freq);
        }

        public void StartDevice()
        {
            lock (queue)
            {
                LastErrorNum = 0;
                if (running) return;
                string wav = Environment.GetEnvironmentVariable("STANDIN_INPUT_WAV");
                if (signal == null && !string.IsNullOrEmpty(wav)) signal = Media.Decode(wav, freq, channels);
                if (signal == null && !string.IsNullOrEmpty(wav)) LastErrorNum = Media.FILEACCESS;
                context = SynchronizationContext.Current;
                pending = new short[Math.Max(1, BufferSize) * channels];
                recent = new Ring(freq * channels);
                fill = 0;
                produced = 0;
                running = true;
                int id = ++session;
                new Thread(delegate () { Run(id); }) { IsBackground = true }.Start();
            }
        }

        /// <summary>Stops capturing; the part of the buffer filled so far is queued for ReceiveArray.</summary>
        public void StopDevice()
        {
            lock (queue)
            {
                if (!running) return;
                running = false;
                session++;
                if (fill > 0)
                {
                    short[] part = new short[fill];
                    Array.Copy(pending, part, fill);
                    queue.Enqueue(part);
                    fill = 0;
                }
            }
        }

        /// <summary>The oldest recorded buffer, or an empty array when none is waiting.</summary>
        public Array ReceiveArray()
        {
            lock (queue) return queue.Count > 0 ? queue.Dequeue() : new short[0];
        }

        /// <summary>The last Samples samples per channel captured.</summary>
        public Array GetCurrentArray(int Samples)
        {
            lock (queue) return recent == null ? new short[0] : recent.Last(Samples * channels);
        }

        private void Run(int id)
        {
            Stopwatch clock = Stopwatch.StartNew();
            long lastTimer = 0;
            Func<bool> live = () => id == session;
            while (live())
            {
                Thread.Sleep(10);
                List<Action> events = new List<Action>();
                lock (queue)
                {
                    if (!live()) return;
                    int n = (int)(clock.ElapsedMilliseconds * freq / 1000 - produced);
                    if (n > 0) Capture(n, events);
                    if (clock.ElapsedMilliseconds - lastTimer >= 100)
                    {
                        lastTimer = clock.ElapsedMilliseconds;
                        int samples = (int)produced, window = freq / 10 * channels;
                        int left = recent.Level(window, channels, 0), right = recent.Level(window, channels, 1);
                        events.Add(delegate { if (Timer != null) Timer(samples, left, right); });
                        if (gainChanged)
                        {
                            int v = (int)Math.Min(65535, gain * 32768);
                            events.Add(delegate { if (GainChange != null) GainChange(v); });
                            gainChanged = false;
                        }
                    }
                }
                foreach (Action a in events) Media.Raise(context, live, a);
            }
        }

        private void Capture(int n, List<Action> events)
        {
            short[] s = new short[n * channels];
            if (signal != null && signalPos * channels < signal.Length)
                Array.Copy(signal, signalPos * channels, s, 0, Math.Min(s.Length, signal.Length - signalPos * channels));
            signalPos += n;
            produced += n;
            highPass = Filter(HighPassFilterEnabled, highPass, "high", HighPassFilterFrequency, s);
            lowPass = Filter(LowPassFilterEnabled, lowPass, "low", LowPassFilterFrequency, s);
            notch = Filter(NotchFilterEnabled, notch, "notch", NotchFilterFrequency, s);
            if (AGCEnabled) Agc(s, n);
            recent.Add(s, 0, s.Length);
            for (int i = 0; i < s.Length; i++)
            {
                pending[fill++] = s[i];
                if (fill < pending.Length) continue;
                queue.Enqueue(pending);
                pending = new short[pending.Length];
                fill = 0;
                int k = ++arrays;
                events.Add(delegate { if (EndArrayRecord != null) EndArrayRecord(k); });
            }
        }

        private Biquad Filter(bool enabled, Biquad f, string type, int frequency, short[] s)
        {
            if (!enabled || frequency <= 0) return null;
            if (f == null || f.Frequency != frequency) f = new Biquad(type, frequency, freq, channels);
            f.Process(s, channels);
            return f;
        }

        /// <summary>Applies the gain, then moves it toward the window between AGCLowLevel and AGCHighLevel.</summary>
        private void Agc(short[] s, int n)
        {
            int peak = 0;
            for (int i = 0; i < s.Length; i++)
            {
                s[i] = (short)Math.Max(-32768, Math.Min(32767, Math.Round(s[i] * gain)));
                peak = Math.Max(peak, Math.Abs((int)s[i]));
            }
            if (peak == 0) return;
            double db = 20 * Math.Log10(peak / 32768.0), step = 6.0 * n * 1000 / freq / Math.Max(1, AGCAttackTime);
            if (db > AGCHighLevel) step = -step;
            else if (db >= AGCLowLevel) return;
            gain = Math.Max(0.01, Math.Min(16, gain * Math.Pow(10, step / 20)));
            gainChanged = true;
        }
    }
}
