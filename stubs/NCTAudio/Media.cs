// Shared by the stand-ins of the NCT audio COM libraries: runs Debian's ffmpeg, ffprobe and sox,
// and writes WAV files, since there is no COM here.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Text;
using System.Threading;

namespace NCTAudio
{
    internal static class Media
    {
        internal const int FORMATNOTSUPPORT = -13, FILEACCESS = -18, INVALIDOPERATION = -19, INDEXOUTOFRANGE = -23;

        /// <summary>Runs a tool; its standard output goes to stdout when given. True on exit code 0.</summary>
        internal static bool Run(string exe, string args, Stream stdout = null)
        {
            ProcessStartInfo psi = new ProcessStartInfo(exe, args);
            psi.UseShellExecute = false;
            psi.RedirectStandardOutput = true;
            psi.RedirectStandardError = true;
            try
            {
                using (Process p = Process.Start(psi))
                {
                    p.ErrorDataReceived += delegate { };
                    p.BeginErrorReadLine();
                    p.StandardOutput.BaseStream.CopyTo(stdout ?? Stream.Null);
                    p.WaitForExit();
                    return p.ExitCode == 0;
                }
            }
            catch (System.ComponentModel.Win32Exception)
            {
                return false;
            }
        }

        /// <summary>A path quoted for a tool's command line, its Windows separators made this system's.</summary>
        internal static string Q(string path)
        {
            return V(path.Replace('\\', Path.DirectorySeparatorChar));
        }

        internal static string V(string value)
        {
            return "\"" + value.Replace("\"", "\\\"") + "\"";
        }

        /// <summary>ffprobe's key=value lines for the first audio stream and the container.</summary>
        internal static Dictionary<string, string> Probe(string file)
        {
            Dictionary<string, string> d = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            if (!File.Exists(file)) return d;
            MemoryStream o = new MemoryStream();
            Run("ffprobe", "-v error -select_streams a:0 -show_entries stream=codec_name,codec_long_name,sample_rate,channels,bit_rate:format=duration,bit_rate,format_name:format_tags:stream_tags -of default=nw=1 " + Q(file), o);
            foreach (string line in Encoding.UTF8.GetString(o.ToArray()).Split('\n'))
            {
                int i = line.IndexOf('=');
                if (i < 0) continue;
                string k = line.Substring(0, i).Trim();
                if (k.StartsWith("TAG:")) k = k.Substring(4);
                string v = line.Substring(i + 1).Trim();
                if (!d.ContainsKey(k) && v != "N/A") d[k] = v;
            }
            return d;
        }

        internal static int Int(Dictionary<string, string> d, string key)
        {
            double v;
            string s;
            return d.TryGetValue(key, out s) && double.TryParse(s, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out v) ? (int)v : 0;
        }

        /// <summary>Decodes any file ffmpeg reads into 16-bit samples at the given rate and channels.</summary>
        internal static short[] Decode(string file, int freq, int channels)
        {
            MemoryStream o = new MemoryStream();
            if (!Run("ffmpeg", "-v error -i " + Q(file) + " -f s16le -acodec pcm_s16le -ar " + freq + " -ac " + channels + " -", o)) return null;
            return ToShorts(o.ToArray(), o.ToArray().Length);
        }

        internal static short[] ToShorts(byte[] b, int count)
        {
            short[] s = new short[count / 2];
            Buffer.BlockCopy(b, 0, s, 0, s.Length * 2);
            return s;
        }

        internal static short[] ToShorts(Array a)
        {
            short[] s = a as short[];
            if (s != null || a == null) return s;
            s = new short[a.Length];
            for (int i = 0; i < s.Length; i++) s[i] = Convert.ToInt16(a.GetValue(i));
            return s;
        }

        internal static byte[] ToBytes(short[] s, int offset, int count)
        {
            byte[] b = new byte[count * 2];
            Buffer.BlockCopy(s, offset * 2, b, 0, b.Length);
            return b;
        }

        /// <summary>Appends 16-bit samples to a WAV file, writing its header first when it is new.</summary>
        internal static void AppendWav(string path, int freq, int channels, short[] data, int offset, int count)
        {
            using (FileStream f = new FileStream(path, FileMode.OpenOrCreate, FileAccess.ReadWrite))
            {
                BinaryWriter w = new BinaryWriter(f);
                if (f.Length < 44)
                {
                    f.SetLength(0);
                    w.Write(Encoding.ASCII.GetBytes("RIFF")); w.Write(36); w.Write(Encoding.ASCII.GetBytes("WAVEfmt "));
                    w.Write(16); w.Write((short)1); w.Write((short)channels); w.Write(freq); w.Write(freq * channels * 2);
                    w.Write((short)(channels * 2)); w.Write((short)16); w.Write(Encoding.ASCII.GetBytes("data")); w.Write(0);
                }
                f.Seek(0, SeekOrigin.End);
                w.Write(ToBytes(data, offset, count));
                f.Seek(4, SeekOrigin.Begin); w.Write((int)f.Length - 8);
                f.Seek(40, SeekOrigin.Begin); w.Write((int)f.Length - 44);
            }
        }

        /// <summary>
        /// Calls a handler on the thread the device was started on (the form's UI thread), or
        /// directly when that thread has no synchronization context. Events of a device stopped
        /// meanwhile are dropped.
        /// </summary>
        internal static void Raise(SynchronizationContext ctx, Func<bool> live, Action handler)
        {
            if (ctx == null)
            {
                if (live()) handler();
                return;
            }
            try
            {
                ctx.Send(delegate { if (live()) handler(); }, null);
            }
            catch (Exception)
            {
            }
        }

        /// <summary>Level 0..100: 100 + the peak in dBFS, so silence gives 0.</summary>
        internal static int Level(short[] s, int start, int end, int step)
        {
            int peak = 0;
            for (int i = start; i < end; i += step) peak = Math.Max(peak, Math.Abs((int)s[i]));
            return peak == 0 ? 0 : Math.Max(0, (int)(100 + 20 * Math.Log10(peak / 32768.0)));
        }
    }

    /// <summary>Second-order filter (Audio EQ Cookbook) keeping its state per channel.</summary>
    internal sealed class Biquad
    {
        internal readonly double Frequency;
        private readonly double b0, b1, b2, a1, a2;
        private readonly double[] x1, x2, y1, y2;

        internal Biquad(string type, double f0, int fs, int channels)
        {
            Frequency = f0;
            double w = 2 * Math.PI * Math.Min(f0, fs * 0.45) / fs, c = Math.Cos(w), alpha = Math.Sin(w) / (2 * (type == "notch" ? 2 : 0.7071));
            double a0 = 1 + alpha;
            if (type == "low") { b0 = (1 - c) / 2; b1 = 1 - c; b2 = b0; }
            else if (type == "high") { b0 = (1 + c) / 2; b1 = -(1 + c); b2 = b0; }
            else { b0 = 1; b1 = -2 * c; b2 = 1; }
            b0 /= a0; b1 /= a0; b2 /= a0; a1 = -2 * c / a0; a2 = (1 - alpha) / a0;
            x1 = new double[channels]; x2 = new double[channels]; y1 = new double[channels]; y2 = new double[channels];
        }

        internal void Process(short[] s, int channels)
        {
            for (int i = 0; i < s.Length; i++)
            {
                int ch = i % channels;
                double y = b0 * s[i] + b1 * x1[ch] + b2 * x2[ch] - a1 * y1[ch] - a2 * y2[ch];
                x2[ch] = x1[ch]; x1[ch] = s[i]; y2[ch] = y1[ch]; y1[ch] = y;
                s[i] = (short)Math.Max(-32768, Math.Min(32767, Math.Round(y)));
            }
        }
    }

    /// <summary>The most recent samples a device delivered, for GetCurrentArray and the levels.</summary>
    internal sealed class Ring
    {
        private readonly short[] data;
        private int pos;
        private long total;

        internal Ring(int size)
        {
            data = new short[Math.Max(1, size)];
        }

        internal void Add(short[] s, int offset, int count)
        {
            for (int i = 0; i < count; i++)
            {
                data[pos] = s[offset + i];
                pos = (pos + 1) % data.Length;
            }
            total += count;
        }

        internal short[] Last(int count)
        {
            short[] r = new short[(int)Math.Max(0, Math.Min(count, Math.Min(total, data.Length)))];
            for (int i = 0; i < r.Length; i++) r[i] = data[(pos - r.Length + i + data.Length) % data.Length];
            return r;
        }

        /// <summary>Level of each channel (0..100) over the last count samples.</summary>
        internal int Level(int count, int channels, int channel)
        {
            short[] s = Last(count);
            return Media.Level(s, Math.Min(channel, channels - 1), s.Length, channels);
        }
    }
}
