namespace PrireTec {
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("5AD31A03-9136-4C8E-AAA8-121B20B5EA66")]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("PrireTec._IAudioTransform2Events\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    public class AudioTransform2Class : IAudioTransform2, AudioTransform2, _IAudioTransform2Events_Event {

        /// <summary>
        /// Every extern member here has no managed body. The runtime routes each call through COM
        /// to the native object, so signatures and attributes must stay exactly as they are to
        /// match the type library.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern System.Array GetLeftStereoChannel([System.Runtime.InteropServices.InAttribute()] ref System.Array StereoArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern System.Array GetRightStereoChannel([System.Runtime.InteropServices.InAttribute()] ref System.Array StereoArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern System.Array MakeStereoFromArrays([System.Runtime.InteropServices.InAttribute()] ref System.Array LeftArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array RightArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern System.Array MakeStereoFromMono([System.Runtime.InteropServices.InAttribute()] ref System.Array MonoArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern System.Array MakeMonoFromStereo([System.Runtime.InteropServices.InAttribute()] ref System.Array StereoArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern System.Array MixArrays([System.Runtime.InteropServices.InAttribute()] ref System.Array InpArray1, [System.Runtime.InteropServices.InAttribute()] float Ampl1, [System.Runtime.InteropServices.InAttribute()] ref System.Array InpArray2, [System.Runtime.InteropServices.InAttribute()] float Amp2);

        /// <summary>
        /// Unlike the extracting methods, this one is In/Out. The mixed data comes back through
        /// WavArray itself, so the caller's reference may point to a different array after the
        /// call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void MixStereoChannels([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float LLAmp, [System.Runtime.InteropServices.InAttribute()] float LRAmp, [System.Runtime.InteropServices.InAttribute()] float RLAmp, [System.Runtime.InteropServices.InAttribute()] float RRAmp);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern System.Array DuplicateArray([System.Runtime.InteropServices.InAttribute()] ref System.Array WavArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern void Resample([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Rate);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern void PitchShift([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Rate);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual extern void TimeStretch([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Rate);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual extern void AddNoise([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbNoiseLevel, [System.Runtime.InteropServices.InAttribute()] int NoiseType);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern void TrimLeft([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbTrimLevel, [System.Runtime.InteropServices.InAttribute()] float FadeTime);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void TrimRight([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbTrimLevel, [System.Runtime.InteropServices.InAttribute()] float FadeTime);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void DeleteSilence([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbThreshold, [System.Runtime.InteropServices.InAttribute()] float AttackTime, [System.Runtime.InteropServices.InAttribute()] float ReleaseTime);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern void Silence([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        public virtual extern void Reverse([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern void Invert([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual extern void Amplify([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Amp);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern void Fade([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float AmpLeft, [System.Runtime.InteropServices.InAttribute()] float AmpRight);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern void Normalize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Normalization, [System.Runtime.InteropServices.InAttribute()] bool DCBiasAdjust);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual extern void Vibrato([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float SweepDepth, [System.Runtime.InteropServices.InAttribute()] float SweepFrequency, [System.Runtime.InteropServices.InAttribute()] float SweepPhase);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual extern void Envelope([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array EnvelopeArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        public virtual extern void Compressor([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbThreshold, [System.Runtime.InteropServices.InAttribute()] float CompressionRate, [System.Runtime.InteropServices.InAttribute()] float RMSTime);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual extern void Expander([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbThreshold, [System.Runtime.InteropServices.InAttribute()] float ExpansionRate, [System.Runtime.InteropServices.InAttribute()] float RMSTime);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        public virtual extern void Delay([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float DelayTime, [System.Runtime.InteropServices.InAttribute()] float MixDepth, [System.Runtime.InteropServices.InAttribute()] float FeedBackGain);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        public virtual extern void Flanger([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float DelayRate, [System.Runtime.InteropServices.InAttribute()] float MixDepth, [System.Runtime.InteropServices.InAttribute()] float FeedBackGain, [System.Runtime.InteropServices.InAttribute()] float SweepDepth, [System.Runtime.InteropServices.InAttribute()] float SweepRate, [System.Runtime.InteropServices.InAttribute()] float SweepPhase);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        public virtual extern void Chorus([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float DelayRate, [System.Runtime.InteropServices.InAttribute()] float MixDepth, [System.Runtime.InteropServices.InAttribute()] float FeedBackGain, [System.Runtime.InteropServices.InAttribute()] float SweepDepth, [System.Runtime.InteropServices.InAttribute()] float SweepRate, [System.Runtime.InteropServices.InAttribute()] float SweepPhase);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        public virtual extern void Phaser([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float DelayTime, [System.Runtime.InteropServices.InAttribute()] float MixDepth, [System.Runtime.InteropServices.InAttribute()] float FeedBackGain);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        public virtual extern void Reverb([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float DelayTime, [System.Runtime.InteropServices.InAttribute()] float MixDepth, [System.Runtime.InteropServices.InAttribute()] float FeedBackGain, [System.Runtime.InteropServices.InAttribute()] float ReverbrationGain, [System.Runtime.InteropServices.InAttribute()] float ReverbrationFrequency, [System.Runtime.InteropServices.InAttribute()] int nTapDelay);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        public virtual extern void LowPassFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Frequency, [System.Runtime.InteropServices.InAttribute()] float Steepness);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        public virtual extern void HighPassFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Frequency, [System.Runtime.InteropServices.InAttribute()] float Steepness);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        public virtual extern void BandPassFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Frequency, [System.Runtime.InteropServices.InAttribute()] float Steepness);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        public virtual extern void NotchFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float Frequency, [System.Runtime.InteropServices.InAttribute()] float Steepness);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        public virtual extern void PeakEQFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbGain, [System.Runtime.InteropServices.InAttribute()] float Frequency, [System.Runtime.InteropServices.InAttribute()] float Steepness);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        public virtual extern void LowShelfFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbGain, [System.Runtime.InteropServices.InAttribute()] float Frequency, [System.Runtime.InteropServices.InAttribute()] float Steepness);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        public virtual extern void HighShelfFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] float dbGain, [System.Runtime.InteropServices.InAttribute()] float Frequency, [System.Runtime.InteropServices.InAttribute()] float Steepness);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        public virtual extern void Equalizer([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array dbGainArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array FreqArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        public virtual extern void FFTFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array FFTArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        public virtual extern void FIRFilter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array FreqArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array dbGainArray, [System.Runtime.InteropServices.InAttribute()] ref System.Array WeightArray, [System.Runtime.InteropServices.InAttribute()] int Quality);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        public virtual extern System.Array FFTPower([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        public virtual extern System.Array FFTPhase([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array WavArray);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        public virtual extern void CancelTransform();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        public virtual extern float PercentToDB([System.Runtime.InteropServices.InAttribute()] float PercentValue);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        public virtual extern float DBToPercent([System.Runtime.InteropServices.InAttribute()] float dbValue);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        public virtual extern void Register([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strUser, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string strPassword);
    }

    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("PrireTec._IAudioTransformDisplay2Events\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("5F752827-675A-445A-B5F5-5A3BF9F49D06")]
    public class AudioTransformDisplay2Class : IAudioTransformDisplay2, AudioTransformDisplay2, _IAudioTransformDisplay2Events_Event {

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern System.Array GetLineArray();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern System.Array GetPointArray();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void SetPointArray([System.Runtime.InteropServices.InAttribute()] ref System.Array Array);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void SetPoint(int Index, float Param1, float Param2);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern float MouseXToScaleX([System.Runtime.InteropServices.InAttribute()] int MouseX);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern float MouseYToScaleY([System.Runtime.InteropServices.InAttribute()] int MouseY);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void Register([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrUser, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrPassword);
    }

    /// <summary>
    /// These four values are the border styles for the display control, numbered 0 to 3.
    /// </summary>
    public enum BorderTypeConstants {

        bNone = 0,

        bSingle = 1,

        bLowered = 2,

        bRaised = 3,
    }

    /// <summary>
    /// These values equal the channel count, so MONO is 1 and STEREO is 2 and can be used directly
    /// as a count.
    /// </summary>
    public enum ChannelsConstants {

        MONO = 1,

        STEREO = 2,
    }

    /// <summary>
    /// Zero means success and every failure code is negative. A plain "result &lt; 0" test
    /// therefore detects any error, including UNEXPECTED, which sits apart from the contiguous -10
    /// to -24 range.
    /// </summary>
    public enum ErrorConstants {

        NOERRORS = 0,

        BUSY = -10,

        MEMORY = -11,

        FORMATFILE = -12,

        FORMATNOTSUPPORT = -13,

        OUTDRIVER = -14,

        INPDRIVER = -15,

        MIXERDRIVER = -16,

        ACMDRIVER = -17,

        FILEACCESS = -18,

        INVALIDOPERATION = -19,

        INVALIDPARAM = -20,

        ASPIDRIVER = -21,

        CONTROLNOTINSTALLED = -22,

        INDEXOUTOFRANGE = -23,

        STREAM = -24,

        UNEXPECTED = -40,
    }

    /// <summary>
    /// Each value is a sample rate in hertz. The names round down, as in FQ_44_KHZ being 44100 and
    /// FQ_11_KHZ being 11025, so use the numeric value, not the name, for arithmetic.
    /// </summary>
    public enum FrequencyConstants {

        FQ_96_KHZ = 96000,

        FQ_88_KHZ = 88200,

        FQ_48_KHZ = 48000,

        FQ_44_KHZ = 44100,

        FQ_32_KHZ = 32000,

        FQ_24_KHZ = 24000,

        FQ_22_KHZ = 22050,

        FQ_16_KHZ = 16000,

        FQ_12_KHZ = 12000,

        FQ_11_KHZ = 11025,

        FQ_8_KHZ = 8000,

        FQ_6_KHZ = 6000,
    }
}
