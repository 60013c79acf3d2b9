// Reads a WAV file, runs it through the 12-band equalizer of PrireTec.AudioTransform2Class with
// the gains (dB) given on the command line, and writes the result as a 16-bit WAV file.
using System;
using NCTAUDIOFILE2Lib;
using PrireTec;

static class Program
{
    static int Main(string[] args)
    {
        float[] bands = { 31, 62, 125, 250, 500, 1000, 2000, 4000, 6000, 9000, 12000, 16000 };
        if (args.Length < 3)
        {
            Console.WriteLine("usage: PrireTecExample input.wav output.wav gain1 [gain2 ... gain12]  (dB at " + string.Join(", ", bands) + " Hz)");
            return 1;
        }
        Array gains = new float[12], freqs = bands;
        for (int i = 2; i < args.Length && i < 14; i++) gains.SetValue(float.Parse(args[i], System.Globalization.CultureInfo.InvariantCulture), i - 2);

        AudioFile2Class file = new AudioFile2Class();
        file.OpenFile(args[0], FormatTypeConstants.FormatTypeWAV, FlagOpen.FlagReadOpen);
        if (file.LastErrorNum < 0)
        {
            Console.WriteLine("cannot read " + args[0]);
            return 2;
        }
        int rate = file.ArrayFrequency, channels = file.ArrayChannels;
        Array wav = file.ReadFile(file.nSamples);
        file.CloseFile();

        AudioTransform2Class transform = new AudioTransform2Class();
        transform.ArrayFrequency = rate;
        transform.ArrayChannels = channels;
        if (channels == 1)
            transform.Equalizer(ref wav, ref gains, ref freqs);
        else
        {
            Array left = transform.GetLeftStereoChannel(ref wav), right = transform.GetRightStereoChannel(ref wav);
            transform.Equalizer(ref left, ref gains, ref freqs);
            transform.Equalizer(ref right, ref gains, ref freqs);
            wav = transform.MakeStereoFromArrays(ref left, ref right);
        }

        file.SetFormatPCM((NCTAUDIOFILE2Lib.FrequencyConstants)rate, (NCTAUDIOFILE2Lib.ChannelsConstants)channels, BitsPerSampleConstants.NCT_BS_16);
        file.CreateFile(args[1], FormatTypeConstants.FormatTypeWAV);
        file.WriteFile(wav);
        file.CloseFile();
        if (file.LastErrorNum < 0)
        {
            Console.WriteLine("cannot write " + args[1]);
            return 3;
        }
        Console.WriteLine("wrote " + args[1] + ": " + wav.Length / channels + " samples at " + rate + " Hz, " + channels + " channel(s)");
        return 0;
    }
}
