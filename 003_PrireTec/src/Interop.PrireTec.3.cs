namespace PrireTec
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// TypeLibType 0x1040 marks the interface dual and oleautomation-compatible, so every call can
    /// go through the vtable and every argument must be an automation type. Members must stay in
    /// this order, because the runtime binds vtable slots by position, not by DispId.
    /// </summary>
    [ComImport, TypeLibType((short) 0x1040), Guid("E5DCCF94-0957-45ea-AD1C-87AE5763067D")]
    public interface IAudioTransform2
    {
        /// <summary>
        /// Each sample array crosses as a SAFEARRAY of VARIANTs, so the caller must pass an
        /// object-element array the marshaler can convert. The returned array is a new managed copy
        /// built from the component's SAFEARRAY.
        /// </summary>
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1)]
        Array GetLeftStereoChannel([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array StereoArray);
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Array GetRightStereoChannel([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array StereoArray);
        /// <summary>
        /// Left and right are passed by ref only because the COM signature takes pointers. The In
        /// attribute stops any change made by the component from being copied back into the
        /// caller's arrays.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array MakeStereoFromArrays([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array LeftArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array RightArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [DispId(4)]
        Array MakeStereoFromMono([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array MonoArray);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array MakeMonoFromStereo([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array StereoArray);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array MixArrays([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array InpArray1, [In] float Ampl1, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array InpArray2, [In] float Amp2);
        /// <summary>
        /// In and Out on WavArray make the marshaler copy the component's result back, so the
        /// caller's variable may then refer to a different array. Keep any other references to the
        /// old array in mind.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MixStereoChannels([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float LLAmp, [In] float LRAmp, [In] float RLAmp, [In] float RRAmp);
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Array DuplicateArray([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array WavArray);
        /// <summary>
        /// DispId 9 is not used here. The DispIds skip in groups, so a new member must take an id
        /// the component actually exposes, or IDispatch callers will reach the wrong method.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Resample([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Rate);
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PitchShift([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Rate);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(12)]
        void TimeStretch([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray, [In] float Rate);
        /// <summary>
        /// NoiseType is a plain int at this boundary, so any value reaches the component without
        /// checking on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(13)]
        void AddNoise([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbNoiseLevel, [In] int NoiseType);
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TrimLeft([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float dbTrimLevel, [In] float FadeTime);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(15)]
        void TrimRight([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbTrimLevel, [In] float FadeTime);
        /// <summary>
        /// 0x10 is decimal 16. DispIds 17 to 19 are skipped before Silence takes 20.
        /// </summary>
        [DispId(0x10)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteSilence([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float dbThreshold, [In] float AttackTime, [In] float ReleaseTime);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(20)]
        void Silence([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray);
        [DispId(0x15)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reverse([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x16)]
        void Invert([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x17)]
        void Amplify([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Amp);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x18)]
        void Fade([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float AmpLeft, [In] float AmpRight);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x19)]
        void Normalize([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Normalization, [In] bool DCBiasAdjust);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x1a)]
        void Vibrato([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float SweepDepth, [In] float SweepFrequency, [In] float SweepPhase);
        /// <summary>
        /// EnvelopeArray is input only. The same VARIANT SAFEARRAY marshalling applies to it as to
        /// WavArray.
        /// </summary>
        [DispId(0x1b)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Envelope([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array EnvelopeArray);
        [DispId(0x1c)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Compressor([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbThreshold, [In] float CompressionRate, [In] float RMSTime);
        [DispId(0x1d)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Expander([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbThreshold, [In] float ExpansionRate, [In] float RMSTime);
        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Delay([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray, [In] float DelayTime, [In] float MixDepth, [In] float FeedBackGain);
        [DispId(0x29)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Flanger([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float DelayRate, [In] float MixDepth, [In] float FeedBackGain, [In] float SweepDepth, [In] float SweepRate, [In] float SweepPhase);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x2a)]
        void Chorus([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float DelayRate, [In] float MixDepth, [In] float FeedBackGain, [In] float SweepDepth, [In] float SweepRate, [In] float SweepPhase);
        [DispId(0x2b)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Phaser([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out, In] ref Array WavArray, [In] float DelayTime, [In] float MixDepth, [In] float FeedBackGain);
        [DispId(0x2c)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reverb([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float DelayTime, [In] float MixDepth, [In] float FeedBackGain, [In] float ReverbrationGain, [In] float ReverbrationFrequency, [In] int nTapDelay);
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LowPassFilter([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x33)]
        void HighPassFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x34)]
        void BandPassFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [DispId(0x35)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NotchFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x36)]
        void PeakEQFilter([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float dbGain, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x37)]
        void LowShelfFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbGain, [In] float Frequency, [In] float Steepness);
        [DispId(0x38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void HighShelfFilter([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbGain, [In] float Frequency, [In] float Steepness);
        /// <summary>
        /// The gain and frequency arrays are two separate SAFEARRAYs. This declaration does not tie
        /// their lengths together.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x39)]
        void Equalizer([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array dbGainArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array FreqArray);
        [DispId(0x3a)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void FFTFilter([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array FFTArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x3b)]
        void FIRFilter([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array FreqArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array dbGainArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array WeightArray, [In] int Quality);
        /// <summary>
        /// FFTPower and FFTPhase return a new array, yet WavArray is still declared In and Out, so
        /// the caller's array can be replaced by whatever the component writes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(60)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array FFTPower([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x3d)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array FFTPhase([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray);
        /// <summary>
        /// This is meant to be called while another transform call is in progress. It can only take
        /// effect if the component's threading lets a second call reach it.
        /// </summary>
        [DispId(70)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CancelTransform();
        [DispId(0x47)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        float PercentToDB([In] float PercentValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x48)]
        float DBToPercent([In] float dbValue);
        /// <summary>
        /// The strings are marshalled as BSTRs. A null managed string becomes a null BSTR.
        /// </summary>
        [DispId(80)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Register([In, MarshalAs(UnmanagedType.BStr)] string strUser, [MarshalAs(UnmanagedType.BStr), In] string strPassword);
    }

    /// <summary>
    /// This is the dual interface of the display control. It follows the same rule as
    /// IAudioTransform2: vtable order must match the component's, and DispIds must match its type
    /// library.
    /// </summary>
    [ComImport, TypeLibType((short) 0x1040), Guid("BF01687F-1B86-4b60-846B-9493F43C9157")]
    public interface IAudioTransformDisplay2
    {
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1)]
        Array GetLineArray();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [DispId(2)]
        Array GetPointArray();
        /// <summary>
        /// The parameter is named Array, the same as the System.Array type. That works because a
        /// parameter name and a type name live in separate scopes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        void SetPointArray([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array Array);
        /// <summary>
        /// Index, Param1 and Param2 carry no In attribute, but value types are passed in by default
        /// anyway.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetPoint(int Index, float Param1, float Param2);
        /// <summary>
        /// This converts a control-relative mouse X, as sent in the MouseMove, MouseDown, MouseUp
        /// and MouseClick events, into the display's scale units.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(5)]
        float MouseXToScaleX([In] int MouseX);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        float MouseYToScaleY([In] int MouseY);
        /// <summary>
        /// Unlike IAudioTransform2.Register, these BSTR parameters carry no explicit In attribute.
        /// For by-value strings the direction is In anyway.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Register([MarshalAs(UnmanagedType.BStr)] string bstrUser, [MarshalAs(UnmanagedType.BStr)] string bstrPassword);
    }

    /// <summary>
    /// These values match the component's type library. Renumbering them would change what the
    /// component receives.
    /// </summary>
    public enum SplineTypeConstants
    {
        stNone = 0,
        stOne = 1,
        stTwo = 2
    }

    /// <summary>
    /// InterfaceType 2 makes this a dispinterface. Events come in through IDispatch.Invoke by
    /// DispId, so the DispIds must match the component's outgoing interface, while member order
    /// does not matter.
    /// </summary>
    [ComImport, InterfaceType((short) 2), Guid("A363502C-B89F-4f09-BA69-D681250A1076"), TypeLibType((short) 0x1000)]
    public interface _IAudioTransform2Events
    {
        /// <summary>
        /// PreserveSig keeps the signature exactly as declared, with no HRESULT translation.
        /// Percent is a progress value reported once per processed block.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void TransformBlock([In] int Percent);
        /// <summary>
        /// This fires once a transform has finished. It is the point at which to read the array
        /// results or stop waiting on progress.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EndTransform();
    }

    /// <summary>
    /// ComVisible(false) keeps these managed-only handler delegates out of any exported type
    /// library. The sink adapter maps each event DispId onto them.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IAudioTransform2Events_EndTransformEventHandler();

    [ComVisible(false)]
    public delegate void _IAudioTransform2Events_TransformBlockEventHandler([In] int Percent);

    /// <summary>
    /// Unlike the transform events, these members lack PreserveSig. Both sets are dispinterface
    /// methods, so they are still dispatched by DispId.
    /// </summary>
    [InterfaceType((short) 2), Guid("245A8BB6-7D49-4aa3-9314-650F26734B7A"), TypeLibType((short) 0x1000), ComImport]
    public interface _IAudioTransformDisplay2Events
    {
        /// <summary>
        /// X and Y are in mouse coordinates. Pass them through MouseXToScaleX and MouseYToScaleY
        /// before comparing them with point values.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseMove(int X, int Y);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseUp(int X, int Y);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseDown(int X, int Y);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseClick(int X, int Y);
        /// <summary>
        /// This event carries no coordinates. Use the position from the preceding MouseDown or
        /// MouseClick if one is needed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void MouseDblClick();
        /// <summary>
        /// TickIndex is passed as a plain int. This declaration sets no range on it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void ResetPoint(int TickIndex);
    }

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseClickEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseDblClickEventHandler();

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseDownEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseMoveEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseUpEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_ResetPointEventHandler(int TickIndex);
}
