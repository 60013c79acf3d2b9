// Stands in for the NCT AudioFile2 COM library (NCTAUDIOFILE2Lib): files are written through
// Debian's ffmpeg (sox for VOX) in the format last set, and any such file is read back decoded.
using System;
using System.Collections.Generic;
using System.IO;
using NCTAudio;

namespace NCTAUDIOFILE2Lib
{
    public enum FormatTypeConstants { FormatTypeWAV = 0 }

    public enum FlagOpen { FlagReadOpen = 1 }

    public enum FileSeekConstants { FILE_SEEK_SAMPLES = 0 }

    /// <summary>Sample rates in Hz.</summary>
    public enum FrequencyConstants
    {
        FREQUENCY_6000 = 6000, FREQUENCY_8000 = 8000, FREQUENCY_11025 = 11025, FREQUENCY_12000 = 12000, FREQUENCY_16000 = 16000,
        FREQUENCY_22050 = 22050, FREQUENCY_24000 = 24000, FREQUENCY_32000 = 32000, FREQUENCY_44100 = 44100, FREQUENCY_48000 = 48000,
        FREQUENCY_88200 = 88200, FREQUENCY_96000 = 96000,
    }

    public enum ChannelsConstants { CHANNELS_MONO = 1, CHANNELS_STEREO = 2 }

    /// <summary>PCM sample sizes in bits; for G.726 the bits per ADPCM code (2 to 5).</summary>
    public enum BitsPerSampleConstants
    {
        BITSPERSAMPLE_G726_BITRATE_2 = 2, BITSPERSAMPLE_G726_BITRATE_3 = 3, BITSPERSAMPLE_G726_BITRATE_4 = 4, BITSPERSAMPLE_G726_BITRATE_5 = 5,
        NCT_BS_8 = 8, NCT_BS_16 = 16, NCT_BS_24 = 24, NCT_BS_32 = 32,
    }

    /// <summary>Bitrates in kbit/s; OGG_IGNORE leaves an Ogg Vorbis bitrate unset.</summary>
    public enum BitrateConstants
    {
        OGG_IGNORE = 0, BITRATE_8 = 8, BITRATE_16 = 16, BITRATE_24 = 24, BITRATE_32 = 32, BITRATE_48 = 48, BITRATE_56 = 56, BITRATE_64 = 64,
        BITRATE_96 = 96, BITRATE_112 = 112, BITRATE_128 = 128, BITRATE_160 = 160, BITRATE_192 = 192, BITRATE_224 = 224, BITRATE_256 = 256, BITRATE_320 = 320,
    }

    public enum RawTypeCompressConstants { NCT_RAW_TYPE_PCM = 1, NCT_RAW_TYPE_GSM = 2, NCT_RAW_TYPE_IMA_ADPCM = 3, NCT_RAW_TYPE_MS_ADPCM = 4 }

    /// <summary>The stereo modes in the order of the MP3 dialog's list (index 0 there is mono).</summary>
    public enum Mp3LameTypeStereoConstants { LAME_STEREO = 1, LAME_JOINT_STEREO = 2, LAME_FORCED_JOINT_STEREO = 3, LAME_DUAL_CHANNELS = 4 }

    /// <summary>-1 is constant bitrate; the others are the VBR methods of the MP3 dialog.</summary>
    public enum Mp3LameMethodConstants { LAME_VBR_NONE = -1, LAME_VBR_DEFAULT = 0, LAME_VBR_OLD = 1, LAME_VBR_ABR = 4 }

    /// <summary>The MP3 encoder settings that SetFormatMP3Ex takes.</summary>
    public interface AudioFile2LameEnc
    {
        FrequencyConstants Frequency { get; set; }
        BitrateConstants Bitrate { get; set; }
        ChannelsConstants Channels { get; set; }
        Mp3LameTypeStereoConstants TypeStereo { get; set; }
        short EncoderQuality { get; set; }
        int HighPassFrequency { get; set; }
        int HighPassWidth { get; set; }
        int LowPassFrequency { get; set; }
        int LowPassWidth { get; set; }
        Mp3LameMethodConstants VbrCodingMethod { get; set; }
        bool WritingVBRHeader { get; set; }
        bool StrictlyEnforceMinBitrate { get; set; }
        short VbrQuality { get; set; }
        short AbrBitrate { get; set; }
        BitrateConstants VbrBitrate { get; set; }
        bool ErrorProtection { get; set; }
        bool StrictISOCompliance { get; set; }
        bool BlockTypeControl { get; set; }
        bool ShortBlocks { get; set; }
        bool BitReservoir { get; set; }
    }

    public class AudioFile2LameEncClass : AudioFile2LameEnc
    {
        public FrequencyConstants Frequency { get; set; } = FrequencyConstants.FREQUENCY_44100;
        public BitrateConstants Bitrate { get; set; } = BitrateConstants.BITRATE_128;
        public ChannelsConstants Channels { get; set; } = ChannelsConstants.CHANNELS_STEREO;
        public Mp3LameTypeStereoConstants TypeStereo { get; set; } = Mp3LameTypeStereoConstants.LAME_JOINT_STEREO;
        public short EncoderQuality { get; set; } = 5;
        public int HighPassFrequency { get; set; } = -1;
        public int HighPassWidth { get; set; }
        public int LowPassFrequency { get; set; } = -1;
        public int LowPassWidth { get; set; }
        public Mp3LameMethodConstants VbrCodingMethod { get; set; } = Mp3LameMethodConstants.LAME_VBR_NONE;
        public bool WritingVBRHeader { get; set; } = true;
        public bool StrictlyEnforceMinBitrate { get; set; }
        public short VbrQuality { get; set; } = 4;
        public short AbrBitrate { get; set; } = 128;
        public BitrateConstants VbrBitrate { get; set; } = BitrateConstants.BITRATE_192;
        public bool ErrorProtection { get; set; }
        public bool StrictISOCompliance { get; set; }
        public bool BlockTypeControl { get; set; }
        public bool ShortBlocks { get; set; }
        public bool BitReservoir { get; set; } = true;
    }

    public class AudioFile2Class
    {
        /// <summary>A format set by SetFormat...: ffmpeg output options, or sox for VOX; RAW is a WAV without its header.</summary>
        private sealed class Format
        {
            internal string Desc, Args;
            internal int Freq, Channels;
            internal bool Vox, Raw;
        }

        private static readonly Dictionary<string, bool> encodable = new Dictionary<string, bool>();
        // WMA profiles 1 to 47: kbit/s, Hz, channels.
        private static readonly int[,] wmaProfiles =
        {
            { 24, 8000, 1 }, { 32, 8000, 1 }, { 32, 8000, 2 }, { 24, 11025, 1 }, { 32, 11025, 1 }, { 32, 11025, 2 }, { 40, 11025, 2 },
            { 24, 16000, 1 }, { 32, 16000, 1 }, { 32, 16000, 2 }, { 48, 16000, 2 }, { 32, 22050, 1 }, { 32, 22050, 2 }, { 48, 22050, 2 },
            { 64, 22050, 2 }, { 32, 32000, 1 }, { 40, 32000, 2 }, { 48, 32000, 2 }, { 64, 32000, 2 }, { 80, 32000, 2 }, { 32, 44100, 1 },
            { 48, 44100, 1 }, { 48, 44100, 2 }, { 64, 44100, 2 }, { 80, 44100, 2 }, { 96, 44100, 2 }, { 112, 44100, 2 }, { 128, 44100, 2 },
            { 160, 44100, 2 }, { 192, 44100, 2 }, { 256, 44100, 2 }, { 320, 44100, 2 }, { 48, 48000, 1 }, { 64, 48000, 2 }, { 96, 48000, 2 },
            { 128, 48000, 2 }, { 160, 48000, 2 }, { 192, 48000, 2 }, { 256, 48000, 2 }, { 320, 48000, 2 }, { 64, 44100, 1 }, { 96, 44100, 1 },
            { 128, 44100, 1 }, { 64, 48000, 1 }, { 96, 48000, 1 }, { 128, 48000, 1 }, { 24, 22050, 1 },
        };

        private Format format, lastVox, lastRaw;
        private string target, temp, openDesc;
        private FileStream stream;
        private bool writing;
        private int freq, channels;

        public int LastErrorNum { get; private set; }

        public bool WmaFormatEnabled { get; set; }

        public void Register(string strUser, string strPassword)
        {
        }

        /// <summary>The current format, or of the open file while one is read; "" when the last SetFormat was refused.</summary>
        public string FormatString
        {
            get { return openDesc ?? (format == null ? "" : format.Desc); }
        }

        public int ArrayFrequency
        {
            get { return stream != null ? freq : format == null ? 0 : format.Freq; }
        }

        public int ArrayChannels
        {
            get { return stream != null ? channels : format == null ? 0 : format.Channels; }
        }

        public int nChannels
        {
            get { return ArrayChannels; }
        }

        /// <summary>Samples per channel in the open file, or written so far.</summary>
        public int nSamples
        {
            get { return stream == null ? 0 : (int)(stream.Length / 2 / channels); }
        }

        public void SetFormatPCM(FrequencyConstants Frequency, ChannelsConstants Channels, BitsPerSampleConstants BitsPerSample)
        {
            Set("PCM", (int)Frequency, (int)Channels, (int)BitsPerSample + " bit", "-c:a " + PcmCodec((int)BitsPerSample) + " -f wav");
        }

        public void SetFormatALAW(FrequencyConstants Frequency, ChannelsConstants Channels)
        {
            Set("A-Law", (int)Frequency, (int)Channels, "", "-c:a pcm_alaw -f wav");
        }

        public void SetFormatULAW(FrequencyConstants Frequency, ChannelsConstants Channels)
        {
            Set("u-Law", (int)Frequency, (int)Channels, "", "-c:a pcm_mulaw -f wav");
        }

        public void SetFormatADPCM(FrequencyConstants Frequency, ChannelsConstants Channels)
        {
            Set("IMA ADPCM", (int)Frequency, (int)Channels, "", "-c:a adpcm_ima_wav -f wav");
        }

        public void SetFormatGSM(FrequencyConstants Frequency)
        {
            Set("GSM 6.10", (int)Frequency, 1, "", "-c:a libgsm_ms -f wav");
        }

        public void SetFormatG721(FrequencyConstants Frequency)
        {
            SetFormatG726(Frequency, BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_4, "G.721");
        }

        /// <summary>G.723 codes 3 bits (24 kbit/s) or 5 bits (40 kbit/s) per sample.</summary>
        public void SetFormatG723(FrequencyConstants Frequency, BitsPerSampleConstants BitsPerSample)
        {
            int bits = (int)BitsPerSample;
            SetFormatG726(Frequency, bits == 3 || bits == 5 ? BitsPerSample : 0, "G.723");
        }

        public void SetFormatG726(FrequencyConstants Frequency, BitsPerSampleConstants BitsPerSample)
        {
            SetFormatG726(Frequency, BitsPerSample, "G.726");
        }

        /// <summary>
        /// G.721, G.723 and G.726 are G.726 ADPCM with 4, 3 or 5, and 2 to 5 bits per sample; the
        /// WAV header holds whole bytes per second, so the bit rate must be a multiple of 8.
        /// </summary>
        private void SetFormatG726(FrequencyConstants Frequency, BitsPerSampleConstants BitsPerSample, string name)
        {
            int bits = (int)BitsPerSample, rate = bits * (int)Frequency;
            Set(name, (int)Frequency, bits >= 2 && bits <= 5 && rate % 8 == 0 ? 1 : 0, rate / 1000 + " kbit/s", "-c:a g726 -strict -1 -b:a " + rate + " -f wav");
        }

        public void SetFormatVOX(FrequencyConstants Frequency)
        {
            Set("Dialogic VOX ADPCM", (int)Frequency, 1, "", null);
            if (format != null) lastVox = format;
        }

        public void SetFormatRAW(RawTypeCompressConstants TypeCompress, FrequencyConstants Frequency, ChannelsConstants Channels, BitsPerSampleConstants BitsPerSample)
        {
            switch (TypeCompress)
            {
                case RawTypeCompressConstants.NCT_RAW_TYPE_PCM:
                    Set("RAW PCM", (int)Frequency, (int)Channels, (int)BitsPerSample + " bit", "-c:a " + PcmCodec((int)BitsPerSample) + " -f wav"); break;
                case RawTypeCompressConstants.NCT_RAW_TYPE_GSM: Set("RAW GSM 6.10", (int)Frequency, 1, "", "-c:a libgsm_ms -f wav"); break;
                case RawTypeCompressConstants.NCT_RAW_TYPE_IMA_ADPCM: Set("RAW IMA ADPCM", (int)Frequency, (int)Channels, "", "-c:a adpcm_ima_wav -f wav"); break;
                case RawTypeCompressConstants.NCT_RAW_TYPE_MS_ADPCM: Set("RAW MS ADPCM", (int)Frequency, (int)Channels, "", "-c:a adpcm_ms -f wav"); break;
                default: Set("RAW", 0, 0, "", ""); break;
            }
            if (format != null) { format.Raw = true; lastRaw = format; }
        }

        public void SetFormatMP2(FrequencyConstants Frequency, BitrateConstants Bitrate, ChannelsConstants Channels)
        {
            Set("MPEG Layer-2", (int)Frequency, (int)Channels, (int)Bitrate + " kbit/s", "-c:a mp2 -b:a " + (int)Bitrate + "k -f mp2");
        }

        public void SetFormatMP3Ex(AudioFile2LameEnc Settings)
        {
            AudioFile2LameEnc s = Settings;
            string mode = " -b:a " + (int)s.Bitrate + "k", desc = (int)s.Bitrate + " kbit/s";
            if (s.VbrCodingMethod == Mp3LameMethodConstants.LAME_VBR_ABR) { mode = " -abr 1 -b:a " + s.AbrBitrate + "k"; desc = "ABR " + s.AbrBitrate + " kbit/s"; }
            else if (s.VbrCodingMethod != Mp3LameMethodConstants.LAME_VBR_NONE) { mode = " -q:a " + s.VbrQuality; desc = "VBR quality " + s.VbrQuality; }
            string args = "-c:a libmp3lame" + mode + " -compression_level " + s.EncoderQuality + " -joint_stereo " + (s.TypeStereo == Mp3LameTypeStereoConstants.LAME_JOINT_STEREO || s.TypeStereo == Mp3LameTypeStereoConstants.LAME_FORCED_JOINT_STEREO ? 1 : 0)
                + " -write_xing " + (s.WritingVBRHeader ? 1 : 0) + (s.LowPassFrequency >= 0 ? " -cutoff " + s.LowPassFrequency : "")
                + (s.HighPassFrequency >= 0 ? " -af highpass=f=" + s.HighPassFrequency : "") + " -f mp3";
            Set("MPEG Layer-3", IsFormatMpegAvailable(s.Frequency, s.Bitrate, s.Channels) ? (int)s.Frequency : 0, (int)s.Channels, desc, args);
        }

        /// <summary>Profiles 1 to 47, each a Windows Media Audio bitrate, rate and channel count.</summary>
        public void SetFormatWMA(int Profile)
        {
            if (!WmaFormatEnabled || Profile < 1 || Profile > wmaProfiles.GetLength(0)) { Set("", 0, 0, "", ""); return; }
            int k = wmaProfiles[Profile - 1, 0];
            Set("Windows Media Audio", wmaProfiles[Profile - 1, 1], wmaProfiles[Profile - 1, 2], k + " kbit/s", "-c:a wmav2 -b:a " + k + "k -f asf");
        }

        /// <summary>
        /// Quality 0 to 1000 (ten times Vorbis' quality) wins when not negative; otherwise a
        /// minimum or maximum bitrate gives managed VBR around the nominal one.
        /// </summary>
        public void SetFormatOggVorbis(FrequencyConstants Frequency, ChannelsConstants Channels, BitrateConstants Bitrate, BitrateConstants MinBitrate, BitrateConstants MaxBitrate, int Quality)
        {
            string args = "-c:a libvorbis", desc;
            if (Quality >= 0) { args += " -q:a " + (Quality / 100.0).ToString(System.Globalization.CultureInfo.InvariantCulture); desc = "quality " + Quality / 100; }
            else
            {
                desc = (Bitrate > 0 ? (int)Bitrate + " kbit/s " : "") + (MinBitrate > 0 || MaxBitrate > 0 ? "VBR " + (int)MinBitrate + "-" + (int)MaxBitrate + " kbit/s" : "");
                if (Bitrate > 0) args += " -b:a " + (int)Bitrate + "k";
                if (MinBitrate > 0) args += " -minrate " + (int)MinBitrate + "k";
                if (MaxBitrate > 0) args += " -maxrate " + (int)MaxBitrate + "k";
            }
            Set("Ogg Vorbis", (int)Frequency, (int)Channels, desc.Trim(), args + " -f ogg");
        }

        /// <summary>LAME's limits: MPEG-1 32 to 320 kbit/s, MPEG-2 8 to 160, MPEG-2.5 8 to 64.</summary>
        public bool IsFormatMpegAvailable(FrequencyConstants Frequency, BitrateConstants Bitrate, ChannelsConstants Channels)
        {
            int f = (int)Frequency, b = (int)Bitrate;
            int[] mpeg1 = { 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320 }, mpeg2 = { 8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160 };
            if ((int)Channels != 1 && (int)Channels != 2) return false;
            if (f == 32000 || f == 44100 || f == 48000) return Array.IndexOf(mpeg1, b) >= 0;
            if (f == 16000 || f == 22050 || f == 24000) return Array.IndexOf(mpeg2, b) >= 0;
            return (f == 8000 || f == 11025 || f == 12000) && Array.IndexOf(mpeg2, b) >= 0 && b <= 64;
        }

        /// <summary>Asks the Vorbis encoder whether it accepts these bitrates at this rate.</summary>
        public bool IsFormatOggVorbisAvailable(FrequencyConstants Frequency, ChannelsConstants Channels, BitrateConstants Bitrate, BitrateConstants MinBitrate, BitrateConstants MaxBitrate)
        {
            Format current = format;
            SetFormatOggVorbis(Frequency, Channels, Bitrate, MinBitrate, MaxBitrate, -1);
            bool ok = format != null;
            format = current;
            LastErrorNum = 0;
            return ok;
        }

        public void CreateFile(string FileName, FormatTypeConstants FormatType)
        {
            CloseFile();
            LastErrorNum = 0;
            if (format == null) { LastErrorNum = Media.FORMATNOTSUPPORT; return; }
            try
            {
                File.WriteAllBytes(FileName, new byte[0]);
                target = FileName;
                temp = Path.GetTempFileName();
                stream = new FileStream(temp, FileMode.Create, FileAccess.ReadWrite);
                writing = true;
                freq = format.Freq;
                channels = format.Channels;
            }
            catch (Exception)
            {
                LastErrorNum = Media.FILEACCESS;
            }
        }

        public void WriteFile(Array WavArray)
        {
            LastErrorNum = 0;
            if (!writing || WavArray == null) { LastErrorNum = Media.INVALIDOPERATION; return; }
            byte[] b = Media.ToBytes(Media.ToShorts(WavArray), 0, WavArray.Length);
            stream.Write(b, 0, b.Length);
        }

        /// <summary>Decodes the file to 16-bit samples; VOX and RAW files are read in the last VOX / RAW format set.</summary>
        public void OpenFile(string FileName, FormatTypeConstants FormatType, FlagOpen Flags)
        {
            CloseFile();
            LastErrorNum = 0;
            string ext = Path.GetExtension(FileName).ToLowerInvariant();
            Format f = ext == ".vox" ? lastVox ?? new Format { Desc = "Dialogic VOX ADPCM 8000 Hz Mono", Freq = 8000, Channels = 1, Vox = true } : ext == ".raw" ? lastRaw : null;
            temp = Path.GetTempFileName();
            bool ok = File.Exists(FileName);
            string wav = null;
            if (ok && f != null && f.Vox)
                ok = Media.Run("sox", "-t vox -r " + f.Freq + " -c 1 " + Media.Q(FileName) + " -t raw -e signed -b 16 " + Media.Q(temp));
            else if (ok && f != null)
                ok = (wav = AddHeader(FileName, f)) != null && Media.Run("ffmpeg", "-v error -y -i " + Media.Q(wav) + " -f s16le -acodec pcm_s16le " + Media.Q(temp));
            else if (ok)
            {
                Dictionary<string, string> p = Media.Probe(FileName);
                f = new Format { Freq = Media.Int(p, "sample_rate"), Channels = Media.Int(p, "channels") };
                string name;
                p.TryGetValue("codec_long_name", out name);
                f.Desc = name + " " + f.Freq + " Hz " + (f.Channels == 1 ? "Mono" : "Stereo");
                ok = f.Channels > 0 && Media.Run("ffmpeg", "-v error -y -i " + Media.Q(FileName) + " -f s16le -acodec pcm_s16le " + Media.Q(temp));
            }
            if (wav != null) File.Delete(wav);
            if (!ok) { File.Delete(temp); temp = null; LastErrorNum = Media.FILEACCESS; return; }
            stream = new FileStream(temp, FileMode.Open, FileAccess.Read);
            freq = f.Freq;
            channels = f.Channels;
            openDesc = f.Desc;
        }

        /// <summary>Reads up to Samples samples per channel; an empty array at the end of the file.</summary>
        public Array ReadFile(int Samples)
        {
            if (stream == null || writing) { LastErrorNum = Media.INVALIDOPERATION; return new short[0]; }
            byte[] b = new byte[Math.Max(0, Samples) * 2 * channels];
            int n = 0, r;
            while (n < b.Length && (r = stream.Read(b, n, b.Length - n)) > 0) n += r;
            return Media.ToShorts(b, n);
        }

        /// <summary>Moves to a sample position (per channel) and returns it.</summary>
        public int SeekFile(int Position, FileSeekConstants Origin)
        {
            if (stream == null) { LastErrorNum = Media.INVALIDOPERATION; return 0; }
            int pos = Math.Max(0, Math.Min(Position, nSamples));
            stream.Seek((long)pos * 2 * channels, SeekOrigin.Begin);
            return pos;
        }

        /// <summary>Ends reading, or encodes what was written into the file named at CreateFile.</summary>
        public void CloseFile()
        {
            if (stream == null) return;
            stream.Close();
            stream = null;
            openDesc = null;
            if (writing)
            {
                writing = false;
                LastErrorNum = Encode(format, temp, target) ? 0 : Media.FILEACCESS;
            }
            File.Delete(temp);
        }

        private void Set(string name, int frequency, int chans, string detail, string args)
        {
            Format f = new Format { Desc = (name + " " + frequency + " Hz " + (chans == 1 ? "Mono " : "Stereo ") + detail).Trim(), Args = args, Freq = frequency, Channels = chans, Vox = args == null };
            format = frequency > 0 && (chans == 1 || chans == 2) && Encodable(f) ? f : null;
            LastErrorNum = format == null ? Media.FORMATNOTSUPPORT : 0;
        }

        private static string PcmCodec(int bits)
        {
            return bits == 8 ? "pcm_u8" : bits == 16 ? "pcm_s16le" : bits == 24 ? "pcm_s24le" : bits == 32 ? "pcm_s32le" : "none";
        }

        /// <summary>Tries the encoder on a moment of silence; answers are kept per option set.</summary>
        private static bool Encodable(Format f)
        {
            if (f.Vox) return true;
            string key = f.Args + " -ar " + f.Freq + " -ac " + f.Channels;
            lock (encodable)
            {
                if (!encodable.ContainsKey(key))
                    encodable[key] = Media.Run("ffmpeg", "-v error -f lavfi -i anullsrc=r=" + f.Freq + ":cl=" + (f.Channels == 1 ? "mono" : "stereo") + " -t 0.05 " + key + " -");
                return encodable[key];
            }
        }

        private static bool Encode(Format f, string raw, string file)
        {
            string input = " -t raw -e signed -b 16 -c " + f.Channels + " -r " + f.Freq + " " + Media.Q(raw);
            if (f.Vox) return Media.Run("sox", input + " -t vox " + Media.Q(file));
            string output = f.Raw ? raw + ".wav" : file;
            if (!Media.Run("ffmpeg", "-v error -y -f s16le -ar " + f.Freq + " -ac " + f.Channels + " -i " + Media.Q(raw) + " " + f.Args + " " + Media.Q(output))) return false;
            if (!f.Raw) return true;
            byte[] w = File.ReadAllBytes(output);
            File.Delete(output);
            int data = DataOffset(w);
            using (FileStream o = File.Create(file)) o.Write(w, data, w.Length - data);
            return true;
        }

        /// <summary>Offset of the sample data in a WAV file's bytes.</summary>
        private static int DataOffset(byte[] w)
        {
            int i = 12;
            while (i + 8 <= w.Length && System.Text.Encoding.ASCII.GetString(w, i, 4) != "data") i += 8 + BitConverter.ToInt32(w, i + 4);
            return i + 8;
        }

        /// <summary>Puts a RAW file back into a WAV file, taking the header from the encoder for its format.</summary>
        private static string AddHeader(string file, Format f)
        {
            string silence = Path.GetTempFileName(), wav = silence + ".wav";
            File.WriteAllBytes(silence, new byte[f.Freq / 10 * 2 * f.Channels]);
            bool ok = Encode(new Format { Args = f.Args, Freq = f.Freq, Channels = f.Channels }, silence, wav);
            File.Delete(silence);
            if (!ok) return null;
            byte[] w = File.ReadAllBytes(wav), data = File.ReadAllBytes(file);
            int start = DataOffset(w);
            using (FileStream o = File.Create(wav))
            {
                o.Write(w, 0, start);
                o.Write(data, 0, data.Length);
                o.Seek(4, SeekOrigin.Begin);
                o.Write(BitConverter.GetBytes(start - 8 + data.Length), 0, 4);
                o.Seek(start - 4, SeekOrigin.Begin);
                o.Write(BitConverter.GetBytes(data.Length), 0, 4);
            }
            return wav;
        }
    }
}
