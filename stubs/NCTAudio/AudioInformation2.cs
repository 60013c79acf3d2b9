// Stands in for the NCT AudioInformation2 and WMAFile2 COM libraries (NCTAUDIOINFORMATION2Lib,
// NCTWMAFILE2Lib): duration, format and tags of an audio file, read through ffprobe and written
// through ffmpeg.
using System.Collections.Generic;
using System.IO;
using NCTAudio;

namespace NCTAUDIOINFORMATION2Lib
{
    public class AudioInformation2Class
    {
        public int LastErrorNum { get; private set; }
        /// <summary>Length in milliseconds; 0 when the last file could not be read.</summary>
        public int Duration { get; private set; }
        /// <summary>e.g. "MP3 44100 Hz Stereo 128 kbit/s".</summary>
        public string FormatString { get; private set; } = "";
        public string Title { get; set; } = "";
        public string Artist { get; set; } = "";
        public string Album { get; set; } = "";
        public string Year { get; set; } = "";
        public string Genre { get; set; } = "";
        public string Comment { get; set; } = "";

        public void Register(string strUser, string strPassword)
        {
        }

        public bool GetAudioInformation(string FileName)
        {
            Dictionary<string, string> p = Media.Probe(FileName);
            int channels = Media.Int(p, "channels");
            double seconds;
            double.TryParse(Tag(p, "duration"), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out seconds);
            Duration = channels > 0 ? (int)(seconds * 1000) : 0;
            LastErrorNum = channels > 0 ? 0 : Media.FILEACCESS;
            if (channels == 0) { FormatString = ""; return false; }
            int bitrate = Media.Int(p, "bit_rate");
            FormatString = (Tag(p, "codec_name").ToUpperInvariant() + " " + Media.Int(p, "sample_rate") + " Hz " + (channels == 1 ? "Mono" : "Stereo") + (bitrate > 0 ? " " + bitrate / 1000 + " kbit/s" : "")).Trim();
            Title = Tag(p, "title");
            Artist = Tag(p, "artist");
            Album = Tag(p, "album");
            Year = Tag(p, "date");
            Genre = Tag(p, "genre");
            Comment = Tag(p, "comment");
            return true;
        }

        /// <summary>Writes the six tags into the file (its audio copied unchanged).</summary>
        public bool SetAudioInformation(string FileName)
        {
            Dictionary<string, string> p = Media.Probe(FileName);
            string temp = FileName + ".tags" + Path.GetExtension(FileName);
            bool ok = Media.Int(p, "channels") > 0 && Media.Run("ffmpeg", "-v error -y -i " + Media.Q(FileName) + " -map 0 -c copy"
                + " -metadata " + Media.V("title=" + Title) + " -metadata " + Media.V("artist=" + Artist) + " -metadata " + Media.V("album=" + Album)
                + " -metadata " + Media.V("date=" + Year) + " -metadata " + Media.V("genre=" + Genre) + " -metadata " + Media.V("comment=" + Comment)
                + " -f " + Tag(p, "format_name").Split(',')[0] + " " + Media.Q(temp));
            if (ok)
            {
                File.Delete(FileName);
                File.Move(temp, FileName);
            }
            else if (File.Exists(temp)) File.Delete(temp);
            LastErrorNum = ok ? 0 : Media.FILEACCESS;
            return ok;
        }

        private static string Tag(Dictionary<string, string> p, string key)
        {
            string s;
            return p.TryGetValue(key, out s) ? s : "";
        }
    }
}

namespace NCTWMAFILE2Lib
{
    /// <summary>The same information for Windows Media files.</summary>
    public class WMAFileInformation2Class : NCTAUDIOINFORMATION2Lib.AudioInformation2Class
    {
    }
}
