// Stands in for the NCT AudioPlayer2 COM library (NCTAUDIOPLAYER2Lib): one output device that
// plays the arrays sent to it in real time and, when the environment variable STANDIN_OUTPUT_WAV
// names a file, appends what it plays to that WAV file.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Threading;
using NCTAudio;

namespace NCTAUDIOPLAYER2Lib
{
    public delegate void _IAudioPlayer2Events_TimerEventHandler(int CurrentSamples, int LevelLeft, int LevelRight);

    public delegate void _IAudioPlayer2Events_EndArrayPlayEventHandler();

    public delegate void _IAudioPlayer2Events_RequestOnLoadArrayEventHandler();

    public delegate void _IAudioPlayer2Events_EndPlayEventHandler();

    /// <summary>
    /// While started, a worker thread plays the queued arrays at the array rate: EndArrayPlay
    /// when an array has been played, Timer every 100 ms, RequestOnLoadArray when nothing is left
    /// to play, and EndPlay (the device then stops) when that request brought nothing. Events run
    /// on the thread that called StartDevice (through its SynchronizationContext, i.e. the form's
    /// UI thread), or on the worker when that thread has none.
    /// </summary>
    public class AudioPlayer2Class
    {
        public event _IAudioPlayer2Events_TimerEventHandler Timer;
        public event _IAudioPlayer2Events_EndArrayPlayEventHandler EndArrayPlay;
        public event _IAudioPlayer2Events_RequestOnLoadArrayEventHandler RequestOnLoadArray;
        public event _IAudioPlayer2Events_EndPlayEventHandler EndPlay;

        private readonly Queue<short[]> queue = new Queue<short[]>();
        private readonly bool[] mute = new bool[4];
        private SynchronizationContext context;
        private int freq = 44100, channels = 2, session, pos, volume = 65535;
        private long played;
        private short[] current;
        private Ring recent;
        private string output;
        private bool running, gotData;

        public int LastErrorNum { get; private set; }
        /// <summary>-1 is the default device.</summary>
        public short devOutput { get; set; }
        public short srcOutput { get; set; }

        public void Register(string strUser, string strPassword)
        {
        }

        /// <summary>Highest device index; the recorder loops from 0 up to it.</summary>
        public short devOutputCount
        {
            get { return 0; }
        }

        public bool devSrcEnabled
        {
            get { return devOutput <= 0; }
        }

        /// <summary>0 to 65535, kept.</summary>
        public int devVolume
        {
            get { return volume; }
            set { volume = Math.Max(0, Math.Min(65535, value)); }
        }

        public bool srcMute
        {
            get { return mute[srcOutput]; }
            set { mute[srcOutput] = value; }
        }

        /// <summary>Samples per channel played since StartDevice.</summary>
        public int nSamplesCurrent
        {
            get { lock (queue) return (int)played; }
        }

        public void SetFormatArray(int Frequency, int Channels)
        {
            lock (queue)
            {
                freq = Frequency;
                channels = Channels;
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
                context = SynchronizationContext.Current;
                output = Environment.GetEnvironmentVariable("STANDIN_OUTPUT_WAV");
                recent = new Ring(freq * channels);
                queue.Clear();
                current = null;
                played = 0;
                gotData = false;
                running = true;
                int id = ++session;
                new Thread(delegate () { Run(id); }) { IsBackground = true }.Start();
            }
        }

        /// <summary>Stops playing and drops the arrays not yet played.</summary>
        public void StopDevice()
        {
            lock (queue)
            {
                running = false;
                session++;
                queue.Clear();
                current = null;
            }
        }

        /// <summary>A started device drops what it holds and starts again from sample 0.</summary>
        public void RestartDevice()
        {
            if (!running) return;
            StopDevice();
            StartDevice();
        }

        public void SendArray(Array WavArray)
        {
            lock (queue)
            {
                queue.Enqueue(Media.ToShorts(WavArray));
                gotData = true;
            }
        }

        /// <summary>The last Samples samples per channel played.</summary>
        public Array GetCurrentArray(int Samples)
        {
            lock (queue) return recent == null ? new short[0] : recent.Last(Samples * channels);
        }

        private void Run(int id)
        {
            Stopwatch clock = Stopwatch.StartNew();
            long lastTimer = 0, idle = 0;
            Func<bool> live = () => id == session;
            while (live())
            {
                Thread.Sleep(10);
                List<Action> events = new List<Action>();
                lock (queue)
                {
                    if (!live()) return;
                    long due = clock.ElapsedMilliseconds * freq / 1000 - idle - played;
                    while (due > 0 && (current != null || queue.Count > 0))
                    {
                        if (current == null) { current = queue.Dequeue(); pos = 0; }
                        int k = (int)Math.Min(due, current.Length / channels - pos);
                        recent.Add(current, pos * channels, k * channels);
                        if (!string.IsNullOrEmpty(output)) Media.AppendWav(output, freq, channels, current, pos * channels, k * channels);
                        pos += k;
                        played += k;
                        due -= k;
                        if (pos * channels < current.Length) continue;
                        current = null;
                        events.Add(delegate { if (EndArrayPlay != null) EndArrayPlay(); });
                    }
                    if (due > 0) idle += due;
                    if (gotData && clock.ElapsedMilliseconds - lastTimer >= 100)
                    {
                        lastTimer = clock.ElapsedMilliseconds;
                        int samples = (int)played, window = freq / 10 * channels;
                        int left = recent.Level(window, channels, 0), right = recent.Level(window, channels, 1);
                        events.Add(delegate { if (Timer != null) Timer(samples, left, right); });
                    }
                }
                foreach (Action a in events) Media.Raise(context, live, a);
                if (!Empty()) continue;
                Media.Raise(context, live, delegate { if (RequestOnLoadArray != null) RequestOnLoadArray(); });
                lock (queue)
                {
                    if (!live() || !Empty()) continue;
                    running = false;
                    session++;
                }
                Media.Raise(context, () => true, delegate { if (EndPlay != null) EndPlay(); });
            }
        }

        private bool Empty()
        {
            lock (queue) return gotData && current == null && queue.Count == 0;
        }
    }
}
