/*
 * Declares the managed bindings through which .NET code creates and drives thirteen native COM
 * controls, among them a twelve-band equalizer, volume buttons, sliders, transport buttons and a
 * time readout. Each control is a ComImport class whose members are all extern, so the runtime
 * forwards every property access and call to the native object through the dual interface that the
 * class implements, and the class repeats that interface's DispIds. Each coclass interface reuses
 * its base interface's GUID and carries a CoClass attribute, so `new` on the interface creates the
 * matching class. For ten of the controls, a hidden event interface names the native source
 * interface and an event provider, so adding a handler subscribes to the native object's events.
 * The enums at the end supply the integer values that properties such as BorderStyle, IndColor and
 * Style exchange with the native side.
 */
namespace CalvoLio
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Creatable wrapper for the equalizer control: TypeLibType 2 marks it creatable, so
    /// constructing it makes the runtime create the native object from the GUID above and wrap it.
    /// ClassInterfaceType.None means no class interface is generated, so callers reach the members
    /// through INCTEqualizer2 or VELRETOREqualizer2. The ComSourceInterfaces string gives the
    /// source interface's full name, and the null characters end the list. That name must resolve
    /// to the type _INCTEqualizer2Events for event handlers to be wired.
    /// </summary>
    [ComImport()]
    [GuidAttribute("69A825BF-36AD-4A29-85D6-B18EED0E5BC5")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTEqualizer2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETOREqualizer2Class : INCTEqualizer2, VELRETOREqualizer2, _INCTEqualizer2Events_Event
    {
        
        /// <summary>
        /// Each property here repeats the DispId that INCTEqualizer2 gives the same member, and
        /// keeping each pair equal lets the class member stand for the interface member.
        /// BorderStyle passes a BorderEnum, so only the integers 0 through 3 have named meanings.
        /// </summary>
        [DispIdAttribute(12)]
        public virtual extern BorderEnum BorderStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        public virtual extern bool HorizontalInscriptions { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        public virtual extern bool ScaleYVisible { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Max and Min are 16-bit, so they hold only -32768 to 32767, unlike the float band values.
        /// Assigning an int needs an explicit cast, which in an unchecked context wraps silently:
        /// for example, (short)40000 gives -25536.
        /// </summary>
        [DispIdAttribute(15)]
        public virtual extern short Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        public virtual extern short Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Band1 through Band12 take DispIds 17 to 28 in order, so band n uses 16 + n. For example,
        /// Band7 is 23. Each band is a single-precision float, and nothing in these extern
        /// declarations clamps a band to the short range set by Max and Min.
        /// </summary>
        [DispIdAttribute(17)]
        public virtual extern float Band1 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        public virtual extern float Band2 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        public virtual extern float Band3 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        public virtual extern float Band4 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(21)]
        public virtual extern float Band5 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(22)]
        public virtual extern float Band6 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(23)]
        public virtual extern float Band7 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(24)]
        public virtual extern float Band8 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(25)]
        public virtual extern float Band9 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(26)]
        public virtual extern float Band10 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(27)]
        public virtual extern float Band11 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(28)]
        public virtual extern float Band12 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// SliderType takes EqualizerSliderEnum, whose only named values are 0 and 1. Any other
        /// integer cast to the enum still crosses the boundary unchanged.
        /// </summary>
        [DispIdAttribute(29)]
        public virtual extern EqualizerSliderEnum SliderType { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// The color properties carry a 32-bit unsigned value across the boundary. How the native
        /// control splits that value into channels is not set by this declaration.
        /// </summary>
        [DispIdAttribute(30)]
        public virtual extern uint InscriptionsColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(31)]
        public virtual extern uint BorderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(32)]
        public virtual extern uint TickColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(33)]
        public virtual extern bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(34)]
        public virtual extern uint BackColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(35)]
        public virtual extern uint SliderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(36)]
        public virtual extern uint Slider2BackColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// DispId 37 is used by no member of this class or of INCTEqualizer2, so the ids jump from
        /// 36 to 38 here. A new member must not take its id by counting properties.
        /// </summary>
        [DispIdAttribute(38)]
        public virtual extern short TicksFrequency { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(39)]
        public virtual extern bool ShowTicks { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// These extern events are implemented by the runtime through the event provider named on
        /// _INCTEqualizer2Events_Event. Adding a handler subscribes through that provider to the
        /// native object's event source.
        /// </summary>
        public virtual extern event _INCTEqualizer2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTEqualizer2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTEqualizer2Events_ValueChangeEventHandler ValueChange;
        
        /// <summary>
        /// Here and in VELRETORPlayButtonB2Class, _OnTimer has DispId 1, whereas most other
        /// controls give it the large id 1610743808. Register therefore takes 2, and INCTEqualizer2
        /// uses the same values.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        /// <summary>
        /// Register sends both strings as BSTRs marked [In], so they go to the native side and
        /// nothing is copied back into them. Its DispId differs between controls (1, 2, 3 or 7), so
        /// a late-bound caller has to use each control's own value rather than assume one.
        /// </summary>
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for the volume button whose Style comes from VBStyleEnum. It has no class
    /// interface and names _INCTVolumeButtonB2Events as its event source. Its property ids run from
    /// 10 to 20 with no gap.
    /// </summary>
    [ComImport()]
    [GuidAttribute("F224A306-C7DD-46F1-871E-B98950DE3334")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTVolumeButtonB2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORVolumeButtonB2Class : INCTVolumeButtonB2, VELRETORVolumeButtonB2, _INCTVolumeButtonB2Events_Event
    {
        
        /// <summary>
        /// Value, Max and Min are 32-bit ints at DispIds 10, 11 and 12. VELRETORVolumeButtonA2Class
        /// gives Value the id 13 instead, so ids cannot be copied from one control to another.
        /// </summary>
        [DispIdAttribute(10)]
        public virtual extern int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(11)]
        public virtual extern int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        public virtual extern int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Speed is a double, the only floating-point property this control exposes.
        /// </summary>
        [DispIdAttribute(13)]
        public virtual extern double Speed { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Style is a VBStyleEnum with named values 0 through 7, where each mirrored style is one
        /// above its base style.
        /// </summary>
        [DispIdAttribute(14)]
        public virtual extern VBStyleEnum Style { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// MousePointer has two named values, mpDefault 0 and mpSpecial 1, shared by every control
        /// that declares this property.
        /// </summary>
        [DispIdAttribute(15)]
        public virtual extern MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        public virtual extern bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        public virtual extern bool Flat { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        public virtual extern uint FaceColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// FaceColor, HighlidhtColor and ShadowColor take DispIds 18 to 20. Because the class
        /// implements INCTVolumeButtonB2 implicitly, each name here must be spelled exactly as it
        /// is in the interface.
        /// </summary>
        [DispIdAttribute(19)]
        public virtual extern uint HighlidhtColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        public virtual extern uint ShadowColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        public virtual extern event _INCTVolumeButtonB2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTVolumeButtonB2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTVolumeButtonB2Events_ValueChangeEventHandler ValueChange;
        
        /// <summary>
        /// _OnTimer uses the large id 1610743808, which most controls in this file share for this
        /// method, while Register takes 1. The interface repeats both values.
        /// </summary>
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable slider wrapper that declares no properties: managed code can only subscribe to its
    /// three events and call _OnTimer and Register.
    /// </summary>
    [ComImport()]
    [GuidAttribute("0BFB9678-F1D6-4153-AA60-6E8CE2F15F09")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTSliderA2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORSliderA2Class : INCTSliderA2, VELRETORSliderA2, _INCTSliderA2Events_Event
    {
        
        public virtual extern event _INCTSliderA2Events_ValueChangeEventHandler ValueChange;
        
        public virtual extern event _INCTSliderA2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTSliderA2Events_MouseDownEventHandler MouseDown;
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for the volume button with an indicator color. It is the only volume
    /// control here that also raises MouseClick, and its property ids run from 10 to 20.
    /// </summary>
    [ComImport()]
    [GuidAttribute("D0B41888-6FF4-4FF6-A751-FECDD9B09B4B")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTVolumeButtonA2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORVolumeButtonA2Class : INCTVolumeButtonA2, VELRETORVolumeButtonA2, _INCTVolumeButtonA2Events_Event
    {
        
        /// <summary>
        /// IndColor selects from IndColorEnum, where each even value is a steady color and the next
        /// odd value is its Wink form.
        /// </summary>
        [DispIdAttribute(10)]
        public virtual extern IndColorEnum IndColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(11)]
        public virtual extern int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        public virtual extern int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        public virtual extern int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        public virtual extern double Speed { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// StartPos is a double like Speed, while Value, Max and Min are ints. Nothing in these
        /// declarations ties StartPos to the Min-to-Max range.
        /// </summary>
        [DispIdAttribute(15)]
        public virtual extern double StartPos { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        public virtual extern MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        public virtual extern bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Color is a single 32-bit unsigned value for the whole control, whereas
        /// VELRETORVolumeButtonB2Class splits its coloring into FaceColor, HighlidhtColor and
        /// ShadowColor.
        /// </summary>
        [DispIdAttribute(18)]
        public virtual extern uint Color { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        public virtual extern bool Flat { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        public virtual extern bool BorderVisible { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// MouseClick is declared first here and in _INCTVolumeButtonA2Events_Event. Subscribing to
        /// it goes through that interface's event provider, like the other three events.
        /// </summary>
        public virtual extern event _INCTVolumeButtonA2Events_MouseClickEventHandler MouseClick;
        
        public virtual extern event _INCTVolumeButtonA2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTVolumeButtonA2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTVolumeButtonA2Events_ValueChangeEventHandler ValueChange;
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for the transport button set that has a separate flag for each button. It
    /// raises MouseDown, MouseClick and MouseUp but no value event, and its property ids run from
    /// 10 to 19.
    /// </summary>
    [ComImport()]
    [GuidAttribute("EB6440CF-DF0D-4CBB-A2B2-25675A3B497F")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTPlayButton2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORPlayButton2Class : INCTPlayButton2, VELRETORPlayButton2, _INCTPlayButton2Events_Event
    {
        
        [DispIdAttribute(10)]
        public virtual extern bool Flat { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Pause here is a boolean property at DispId 11, but on VELRETORPlayButtonB2Class Pause is
        /// a method at DispId 4. Code that uses Pause cannot move between the two controls
        /// unchanged.
        /// </summary>
        [DispIdAttribute(11)]
        public virtual extern bool Pause { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        public virtual extern bool BorderVisible { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        public virtual extern MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// PlayBtnEnabled through RecordBtnEnabled are five separate booleans at DispIds 14 to 18,
        /// one per button. VELRETORPlayButtonB2Class instead exposes a single byte, EnableButtons.
        /// </summary>
        [DispIdAttribute(14)]
        public virtual extern bool PlayBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        public virtual extern bool StopBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        public virtual extern bool NextBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        public virtual extern bool PreviousBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        public virtual extern bool RecordBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        public virtual extern uint Color { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        public virtual extern event _INCTPlayButton2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTPlayButton2Events_MouseClickEventHandler MouseClick;
        
        public virtual extern event _INCTPlayButton2Events_MouseUpEventHandler MouseUp;
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for the second transport control, which adds the methods Play, Pause, Stop
    /// and Record and a ChangeVolume event. Its properties start at DispId 11, and its methods take
    /// 1 to 7 in the order they are declared.
    /// </summary>
    [ComImport()]
    [GuidAttribute("8976D249-CDCD-4870-ACB3-2A46917794C5")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTPlayButtonB2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORPlayButtonB2Class : INCTPlayButtonB2, VELRETORPlayButtonB2, _INCTPlayButtonB2Events_Event
    {
        
        [DispIdAttribute(11)]
        public virtual extern BorderEnum BorderStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        public virtual extern bool ShowButtonRecord { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        public virtual extern bool ShowPositionControls { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        public virtual extern bool ShowVolumeControls { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        public virtual extern uint BorderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        public virtual extern bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// EnableButtons is a single byte, so it carries only the values 0 to 255. What each value
        /// enables is decided by the native control.
        /// </summary>
        [DispIdAttribute(17)]
        public virtual extern byte EnableButtons { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Mute at DispId 18 is a plain boolean. The shown code does not link it to ChangeVolume or
        /// to any volume value.
        /// </summary>
        [DispIdAttribute(18)]
        public virtual extern bool Mute { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        public virtual extern event _INCTPlayButtonB2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTPlayButtonB2Events_MouseClickEventHandler MouseClick;
        
        public virtual extern event _INCTPlayButtonB2Events_MouseUpEventHandler MouseUp;
        
        /// <summary>
        /// This event has the same name as the ChangeVolume method of INCTPlayButtonB2, which is
        /// why that method is implemented explicitly below.
        /// </summary>
        public virtual extern event _INCTPlayButtonB2Events_ChangeVolumeEventHandler ChangeVolume;
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        /// <summary>
        /// Implemented explicitly because a public member named ChangeVolume would clash with the
        /// event above. Callers reach it by casting to INCTPlayButtonB2, for example
        /// ((INCTPlayButtonB2)control).ChangeVolume(50).
        /// </summary>
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void INCTPlayButtonB2.ChangeVolume(int Volume);
        
        /// <summary>
        /// Play, Pause, Stop and Record take no arguments and return nothing, at DispIds 3 to 6.
        /// The extern declarations impose no order in which they must be called.
        /// </summary>
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Play();
        
        [DispIdAttribute(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Pause();
        
        [DispIdAttribute(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Stop();
        
        [DispIdAttribute(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Record();
        
        [DispIdAttribute(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for the slider with a strip color. Here Min has DispId 11 and Max has 12,
    /// while the volume and step buttons put Max before Min. Ids must be read from this
    /// declaration, not copied from another control.
    /// </summary>
    [ComImport()]
    [GuidAttribute("8340FFF3-CB8C-46F8-B990-EF96621FDD55")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTSliderB2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORSliderB2Class : INCTSliderB2, VELRETORSliderB2, _INCTSliderB2Events_Event
    {
        
        [DispIdAttribute(10)]
        public virtual extern int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(11)]
        public virtual extern int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        public virtual extern int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        public virtual extern bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        public virtual extern uint StripColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        public virtual extern uint BackColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        public virtual extern event _INCTSliderB2Events_ValueChangeEventHandler ValueChange;
        
        public virtual extern event _INCTSliderB2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTSliderB2Events_MouseDownEventHandler MouseDown;
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable button wrapper with no properties: managed code can subscribe to MouseDown,
    /// MouseUp and MouseClick and can call _OnTimer and Register.
    /// </summary>
    [ComImport()]
    [GuidAttribute("CD8B89DA-BC6E-4302-9A96-FEA01D128D5F")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTFlatButton2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORFlatButton2Class : INCTFlatButton2, VELRETORFlatButton2, _INCTFlatButton2Events_Event
    {
        
        public virtual extern event _INCTFlatButton2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTFlatButton2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTFlatButton2Events_MouseClickEventHandler MouseClick;
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable slider wrapper without properties. The only way it offers to change its value is
    /// SetValue, and it reports changes through ValueChange.
    /// </summary>
    [ComImport()]
    [GuidAttribute("9047A640-9538-4A19-984F-CA2051B2CA71")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTFlatSlider2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORFlatSlider2Class : INCTFlatSlider2, VELRETORFlatSlider2, _INCTFlatSlider2Events_Event
    {
        
        public virtual extern event _INCTFlatSlider2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTFlatSlider2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTFlatSlider2Events_ValueChangeEventHandler ValueChange;
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        /// <summary>
        /// SetValue takes a 32-bit int at DispId 1, which moves Register to DispId 2.
        /// INCTFlatSlider2 repeats both ids.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetValue(int Value);
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for the step button, which has Value, Max and Min plus the ScrollMinus and
    /// ScrollPlus methods. Its properties take DispIds 11 to 17 and its methods 1 to 3, and it
    /// declares no _OnTimer.
    /// </summary>
    [ComImport()]
    [GuidAttribute("CD84D26A-778B-4575-8EB1-9E6985BD6B85")]
    [TypeLibTypeAttribute(2)]
    [ComSourceInterfacesAttribute("CalvoLio._INCTStepButton2Events\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORStepButton2Class : INCTStepButton2, VELRETORStepButton2, _INCTStepButton2Events_Event
    {
        
        /// <summary>
        /// Value, Max and Min are 32-bit ints at DispIds 11, 12 and 13. These declarations do not
        /// themselves keep Value between Min and Max.
        /// </summary>
        [DispIdAttribute(11)]
        public virtual extern int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        public virtual extern int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        public virtual extern int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        public virtual extern double Speed { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        public virtual extern bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        public virtual extern MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        public virtual extern uint Color { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        public virtual extern event _INCTStepButton2Events_MouseClickEventHandler MouseClick;
        
        public virtual extern event _INCTStepButton2Events_MouseDownEventHandler MouseDown;
        
        public virtual extern event _INCTStepButton2Events_MouseUpEventHandler MouseUp;
        
        public virtual extern event _INCTStepButton2Events_ValueChangeEventHandler ValueChange;
        
        /// <summary>
        /// ScrollMinus and ScrollPlus take no arguments, so the caller does not choose the size of
        /// a step.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ScrollMinus();
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ScrollPlus();
        
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// No ComSourceInterfaces attribute is declared, so this control raises no events to managed
    /// handlers. The same holds for NCTCMU2Class and VELRETORAmpBar2Class.
    /// </summary>
    [ComImport()]
    [GuidAttribute("569003F3-D8D3-41D5-9513-7CCCE93B4C88")]
    [TypeLibTypeAttribute(2)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORTimeDisplay2Class : INCTTimeDisplay2, VELRETORTimeDisplay2
    {
        
        /// <summary>
        /// BorderStyle starts at DispId 11, and the id 17 is left unused between ShowMilliseconds
        /// (16) and ShowInscriptions (18). A new member must not assume the ids are consecutive.
        /// </summary>
        [DispIdAttribute(11)]
        public virtual extern BorderEnum BorderStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        public virtual extern DigitEnum DigitStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// ShowHours through ShowMilliseconds are four independent booleans. The shown code puts no
        /// rule on which combinations are allowed.
        /// </summary>
        [DispIdAttribute(13)]
        public virtual extern bool ShowHours { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        public virtual extern bool ShowMinutes { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        public virtual extern bool ShowSeconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        public virtual extern bool ShowMilliseconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        public virtual extern bool ShowInscriptions { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Hours, Minutes, Seconds and Milliseconds are each a separate 32-bit int that can be set
        /// apart from SetTime. Nothing here limits Minutes to 0–59 or ties the four values
        /// together.
        /// </summary>
        [DispIdAttribute(19)]
        public virtual extern int Hours { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        public virtual extern int Minutes { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(21)]
        public virtual extern int Seconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(22)]
        public virtual extern int Milliseconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(23)]
        public virtual extern uint DisplayColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(24)]
        public virtual extern uint DigitColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(25)]
        public virtual extern uint BorderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(26)]
        public virtual extern uint InscriptionsColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Time is given in seconds as a signed 32-bit int, whatever the parameter's name.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetTime(int millisec);
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for a control that offers only _OnTimer and Register to managed code and
    /// raises no events to it.
    /// </summary>
    [ComImport()]
    [GuidAttribute("48E4246C-0DB9-437F-83CF-A53C230C3022")]
    [TypeLibTypeAttribute(2)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class NCTCMU2Class : INCTCMU2, NCTCMU2
    {
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Creatable wrapper for the AmpBar2 control, with no properties or events in managed code. Its
    /// placement is set by calling Move.
    /// </summary>
    [ComImport()]
    [GuidAttribute("2B59C634-1711-4C5D-ABB3-79610E43EA72")]
    [TypeLibTypeAttribute(2)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class VELRETORAmpBar2Class : INCTAmpBar2, VELRETORAmpBar2
    {
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void _OnTimer();
        
        /// <summary>
        /// Move takes left, top, width and height as 32-bit ints, in that order. This declaration
        /// leaves out the [In] marks that INCTAmpBar2 puts on the same parameters, which changes
        /// nothing in how by-value ints are marshaled.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Move(int left, int top, int width, int height);
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the first transport control. TypeLibType 4160 combines the dual and
    /// dispatchable flags, and a ComImport interface with no InterfaceType attribute is treated as
    /// dual, so calls bind through vtable slots in declaration order as well as through DispIds.
    /// </summary>
    [ComImport()]
    [GuidAttribute("51D462C9-E8CF-4B72-9422-E35810531AE0")]
    [TypeLibTypeAttribute(4160)]
    public interface INCTPlayButton2
    {
        
        [DispIdAttribute(10)]
        bool Flat { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(11)]
        bool Pause { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        bool BorderVisible { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        bool PlayBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        bool StopBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        bool NextBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        bool PreviousBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        bool RecordBtnEnabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        uint Color { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// _OnTimer and Register come after the ten properties, so their vtable slots follow every
        /// getter and setter. Inserting a property above them would shift those slots.
        /// </summary>
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// The members of this interface use DispIds 1 and 2, and the class VELRETOREqualizer2Class
    /// repeats the same ids. Both must change together.
    /// </summary>
    [ComImport()]
    [TypeLibTypeAttribute(4160)]
    [GuidAttribute("9F26BCE7-51E8-4D72-A871-1171DC5AAD4C")]
    public interface INCTEqualizer2
    {
        
        /// <summary>
        /// The property ids match VELRETOREqualizer2Class one for one, from BorderStyle at 12 to
        /// ShowTicks at 39, with 37 unused. Each property takes two vtable slots, its accessors, in
        /// the order written here.
        /// </summary>
        [DispIdAttribute(12)]
        BorderEnum BorderStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        bool HorizontalInscriptions { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        bool ScaleYVisible { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        short Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        short Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// The bands are declared one after another, so Band1 through Band12 occupy consecutive
        /// slots and the ids 17 to 28. Removing or reordering a band would move every later slot.
        /// </summary>
        [DispIdAttribute(17)]
        float Band1 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        float Band2 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        float Band3 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        float Band4 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(21)]
        float Band5 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(22)]
        float Band6 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(23)]
        float Band7 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(24)]
        float Band8 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(25)]
        float Band9 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(26)]
        float Band10 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(27)]
        float Band11 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(28)]
        float Band12 { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(29)]
        EqualizerSliderEnum SliderType { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(30)]
        uint InscriptionsColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(31)]
        uint BorderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(32)]
        uint TickColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(33)]
        bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(34)]
        uint BackColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(35)]
        uint SliderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(36)]
        uint Slider2BackColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(38)]
        short TicksFrequency { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(39)]
        bool ShowTicks { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the strip-color slider. Its property ids, 10 to 15, and its two methods,
    /// _OnTimer followed by Register, match VELRETORSliderB2Class.
    /// </summary>
    [ComImport()]
    [TypeLibTypeAttribute(4160)]
    [GuidAttribute("C6F3C070-405A-4016-9562-DA05DB5BB8D4")]
    public interface INCTSliderB2
    {
        
        [DispIdAttribute(10)]
        int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(11)]
        int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        uint StripColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        uint BackColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface with only _OnTimer and Register. As its first two members, they take the first
    /// slots after those inherited from IDispatch.
    /// </summary>
    [ComImport()]
    [GuidAttribute("4CE31C49-6A8B-49FA-9607-CEEBC79453DA")]
    [TypeLibTypeAttribute(4160)]
    public interface INCTSliderA2
    {
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the indicator-color volume button: eleven properties at ids 10 to 20, followed
    /// by _OnTimer and Register.
    /// </summary>
    [ComImport()]
    [TypeLibTypeAttribute(4160)]
    [GuidAttribute("A637B522-09A6-4D2B-A291-975D23EFEE8B")]
    public interface INCTVolumeButtonA2
    {
        
        [DispIdAttribute(10)]
        IndColorEnum IndColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(11)]
        int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        double Speed { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        double StartPos { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        uint Color { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        bool Flat { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        bool BorderVisible { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the face-colored volume button. VELRETORVolumeButtonB2Class matches it member
    /// for member, and VELRETORVolumeButtonB2 inherits it with the same GUID.
    /// </summary>
    [ComImport()]
    [GuidAttribute("A7ADC509-D796-4B13-9C1B-C8CA9CA4485F")]
    [TypeLibTypeAttribute(4160)]
    public interface INCTVolumeButtonB2
    {
        
        [DispIdAttribute(10)]
        int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(11)]
        int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        double Speed { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        VBStyleEnum Style { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        bool Flat { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        uint FaceColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        uint HighlidhtColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        uint ShadowColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Its methods are the only ones in this file that drive playback. Its properties run from id
    /// 11 to 18 and its seven methods from 1 to 7.
    /// </summary>
    [ComImport()]
    [TypeLibTypeAttribute(4160)]
    [GuidAttribute("95B873A1-0BF9-4123-BEA4-7A8848A72EE7")]
    public interface INCTPlayButtonB2
    {
        
        [DispIdAttribute(11)]
        BorderEnum BorderStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        bool ShowButtonRecord { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        bool ShowPositionControls { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        bool ShowVolumeControls { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        uint BorderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        byte EnableButtons { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        bool Mute { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// The declaration order here fixes the vtable slots of the dual interface. Keep it in step
        /// with VELRETORPlayButtonB2Class.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        /// <summary>
        /// ChangeVolume takes a single int, and the shown code gives it no range. In
        /// VELRETORPlayButtonB2Class it can be reached only through this interface.
        /// </summary>
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ChangeVolume(int Volume);
        
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Play();
        
        [DispIdAttribute(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Pause();
        
        [DispIdAttribute(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Stop();
        
        [DispIdAttribute(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Record();
        
        [DispIdAttribute(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the flat button. It has no properties, and VELRETORFlatButton2Class adds only
    /// events on top of it.
    /// </summary>
    [ComImport()]
    [TypeLibTypeAttribute(4160)]
    [GuidAttribute("C8FFF1DB-490A-4710-BC1A-CFEFC771CB53")]
    public interface INCTFlatButton2
    {
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the time readout, mirrored by VELRETORTimeDisplay2Class with the same ids,
    /// including the unused 17. It has no _OnTimer, and SetTime and Register take ids 1 and 2.
    /// </summary>
    [ComImport()]
    [GuidAttribute("4634D3E6-98DE-4490-AF63-9279F6BFD9B6")]
    [TypeLibTypeAttribute(4160)]
    public interface INCTTimeDisplay2
    {
        
        [DispIdAttribute(11)]
        BorderEnum BorderStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        DigitEnum DigitStyle { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        bool ShowHours { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        bool ShowMinutes { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        bool ShowSeconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        bool ShowMilliseconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(18)]
        bool ShowInscriptions { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(19)]
        int Hours { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(20)]
        int Minutes { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(21)]
        int Seconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(22)]
        int Milliseconds { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(23)]
        uint DisplayColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(24)]
        uint DigitColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(25)]
        uint BorderColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(26)]
        uint InscriptionsColor { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// The id 1 and the single int argument must stay equal to those of SetTime on
        /// VELRETORTimeDisplay2Class.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetTime(int millisec);
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the step button. Its methods, ScrollMinus, ScrollPlus and Register, take ids 1
    /// to 3 and come after the seven properties in vtable order.
    /// </summary>
    [ComImport()]
    [GuidAttribute("915924E4-2BF0-461C-B709-AE739EC35221")]
    [TypeLibTypeAttribute(4160)]
    public interface INCTStepButton2
    {
        
        [DispIdAttribute(11)]
        int Value { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(12)]
        int Max { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(13)]
        int Min { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(14)]
        double Speed { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(15)]
        bool Enabled { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(16)]
        MousePtrEnum MousePointer { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(17)]
        uint Color { [MethodImplAttribute(MethodImplOptions.InternalCall)] get; [MethodImplAttribute(MethodImplOptions.InternalCall)] set; }
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ScrollMinus();
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ScrollPlus();
        
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }
    
    /// <summary>
    /// Interface of the flat slider. SetValue sits between _OnTimer and Register in slot order and
    /// holds id 1.
    /// </summary>
    [ComImport()]
    [GuidAttribute("F7932D77-E98D-4BB7-A3A1-506049F6C791")]
    [TypeLibTypeAttribute(4160)]
    public interface INCTFlatSlider2
    {
        
        [DispIdAttribute(1610743808)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void _OnTimer();
        
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetValue(int Value);
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Register([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrUser, [InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string bstrPassword);
    }

    /// <summary>
    /// Has the same shape as the other interfaces but is written with fully qualified attribute
    /// names. Its Guid must stay equal to the one on VELRETORAmpBar2, and the [In] marks on Move's
    /// by-value ints add nothing beyond the default.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.Guid("DDBB8C98-5847-4EDC-8B4D-DD2218D7AC29"), System.Runtime.InteropServices.TypeLibType(4160)]
    public interface INCTAmpBar2 
    {
        [System.Runtime.InteropServices.DispId(1610743808)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void _OnTimer();
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Move([System.Runtime.InteropServices.In] int left, [System.Runtime.InteropServices.In] int top, [System.Runtime.InteropServices.In] int width, [System.Runtime.InteropServices.In] int height);
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Register([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrUser, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrPassword);
    }

    /// <summary>
    /// Interface of NCTCMU2Class, holding only _OnTimer and Register. NCTCMU2 reuses its GUID and
    /// points its CoClass attribute at NCTCMU2Class.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.Guid("AC90AC0E-14C8-43E8-9096-F7B1425A08F6"), System.Runtime.InteropServices.TypeLibType(4160)]
    public interface INCTCMU2 
    {
        [System.Runtime.InteropServices.DispId(1610743808)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void _OnTimer();
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Register([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrUser, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrPassword);
    }

    /// <summary>
    /// Coclass interface: it reuses the GUID of INCTEqualizer2, and its CoClass attribute lets C#
    /// code write new VELRETOREqualizer2(), which creates VELRETOREqualizer2Class and returns it
    /// typed as this interface. Because it also inherits _INCTEqualizer2Events_Event, one reference
    /// gives both the properties and the events.
    /// </summary>
    [ComImport()]
    [GuidAttribute("9F26BCE7-51E8-4D72-A871-1171DC5AAD4C")]
    [CoClassAttribute(typeof(VELRETOREqualizer2Class))]
    public interface VELRETOREqualizer2 : INCTEqualizer2, _INCTEqualizer2Events_Event
    {
    }
    
    /// <summary>
    /// Same pattern for VELRETORVolumeButtonB2Class: new on this interface creates that class, and
    /// the inherited event interface exposes MouseUp, MouseDown and ValueChange.
    /// </summary>
    [ComImport()]
    [GuidAttribute("A7ADC509-D796-4B13-9C1B-C8CA9CA4485F")]
    [CoClassAttribute(typeof(VELRETORVolumeButtonB2Class))]
    public interface VELRETORVolumeButtonB2 : INCTVolumeButtonB2, _INCTVolumeButtonB2Events_Event
    {
    }
    
    /// <summary>
    /// Creating through this interface yields VELRETORSliderA2Class. Since INCTSliderA2 has no
    /// properties, such a reference is useful mainly for the events and Register.
    /// </summary>
    [ComImport()]
    [GuidAttribute("4CE31C49-6A8B-49FA-9607-CEEBC79453DA")]
    [CoClassAttribute(typeof(VELRETORSliderA2Class))]
    public interface VELRETORSliderA2 : INCTSliderA2, _INCTSliderA2Events_Event
    {
    }
    
    /// <summary>
    /// New on this interface creates VELRETORVolumeButtonA2Class, and the inherited event interface
    /// adds MouseClick along with the three shared events.
    /// </summary>
    [ComImport()]
    [GuidAttribute("A637B522-09A6-4D2B-A291-975D23EFEE8B")]
    [CoClassAttribute(typeof(VELRETORVolumeButtonA2Class))]
    public interface VELRETORVolumeButtonA2 : INCTVolumeButtonA2, _INCTVolumeButtonA2Events_Event
    {
    }
    
    /// <summary>
    /// Coclass interface for VELRETORPlayButton2Class. It shares the GUID of INCTPlayButton2, so a
    /// cast to either reaches the same native interface.
    /// </summary>
    [ComImport()]
    [GuidAttribute("51D462C9-E8CF-4B72-9422-E35810531AE0")]
    [CoClassAttribute(typeof(VELRETORPlayButton2Class))]
    public interface VELRETORPlayButton2 : INCTPlayButton2, _INCTPlayButton2Events_Event
    {
    }
    
    /// <summary>
    /// Inherits both the ChangeVolume method of INCTPlayButtonB2 and the ChangeVolume event of
    /// _INCTPlayButtonB2Events_Event. To call the method, cast to INCTPlayButtonB2.
    /// </summary>
    [ComImport()]
    [GuidAttribute("95B873A1-0BF9-4123-BEA4-7A8848A72EE7")]
    [CoClassAttribute(typeof(VELRETORPlayButtonB2Class))]
    public interface VELRETORPlayButtonB2 : INCTPlayButtonB2, _INCTPlayButtonB2Events_Event
    {
    }
    
    /// <summary>
    /// New on this interface creates VELRETORSliderB2Class, with the slider's ValueChange, MouseUp
    /// and MouseDown events available through the same reference.
    /// </summary>
    [ComImport()]
    [GuidAttribute("C6F3C070-405A-4016-9562-DA05DB5BB8D4")]
    [CoClassAttribute(typeof(VELRETORSliderB2Class))]
    public interface VELRETORSliderB2 : INCTSliderB2, _INCTSliderB2Events_Event
    {
    }
    
    /// <summary>
    /// Coclass interface for VELRETORFlatButton2Class, combining INCTFlatButton2 with the flat
    /// button's three mouse events.
    /// </summary>
    [ComImport()]
    [GuidAttribute("C8FFF1DB-490A-4710-BC1A-CFEFC771CB53")]
    [CoClassAttribute(typeof(VELRETORFlatButton2Class))]
    public interface VELRETORFlatButton2 : INCTFlatButton2, _INCTFlatButton2Events_Event
    {
    }
    
    /// <summary>
    /// Creating through this interface yields VELRETORFlatSlider2Class, with SetValue and the
    /// ValueChange event on one reference.
    /// </summary>
    [ComImport()]
    [GuidAttribute("F7932D77-E98D-4BB7-A3A1-506049F6C791")]
    [CoClassAttribute(typeof(VELRETORFlatSlider2Class))]
    public interface VELRETORFlatSlider2 : INCTFlatSlider2, _INCTFlatSlider2Events_Event
    {
    }
    
    /// <summary>
    /// Coclass interface for VELRETORStepButton2Class, combining ScrollMinus, ScrollPlus and the
    /// step button's four events.
    /// </summary>
    [ComImport()]
    [GuidAttribute("915924E4-2BF0-461C-B709-AE739EC35221")]
    [CoClassAttribute(typeof(VELRETORStepButton2Class))]
    public interface VELRETORStepButton2 : INCTStepButton2, _INCTStepButton2Events_Event
    {
    }
    
    /// <summary>
    /// Unlike the event-raising controls, this interface inherits only INCTTimeDisplay2, so new
    /// VELRETORTimeDisplay2() gives properties and methods but no events.
    /// </summary>
    [ComImport()]
    [GuidAttribute("4634D3E6-98DE-4490-AF63-9279F6BFD9B6")]
    [CoClassAttribute(typeof(VELRETORTimeDisplay2Class))]
    public interface VELRETORTimeDisplay2 : INCTTimeDisplay2
    {
    }
    
    /// <summary>
    /// Inherits only INCTCMU2, so an object created through it exposes _OnTimer and Register and no
    /// events.
    /// </summary>
    [ComImport()]
    [GuidAttribute("AC90AC0E-14C8-43E8-9096-F7B1425A08F6")]
    [CoClassAttribute(typeof(NCTCMU2Class))]
    public interface NCTCMU2 : INCTCMU2
    {
    }
    
    /// <summary>
    /// Inherits only INCTAmpBar2, so an object created through it offers _OnTimer, Move and
    /// Register and no events.
    /// </summary>
    [ComImport()]
    [GuidAttribute("DDBB8C98-5847-4EDC-8B4D-DD2218D7AC29")]
    [CoClassAttribute(typeof(VELRETORAmpBar2Class))]
    public interface VELRETORAmpBar2 : INCTAmpBar2
    {
    }
    
    /// <summary>
    /// Managed view of the equalizer's events. ComEventInterface names _INCTEqualizer2Events as the
    /// native source and _INCTEqualizer2Events_EventProvider as the type that carries out
    /// subscriptions through the native object's connection points. TypeLibType 16 marks it hidden,
    /// and ComVisible(false) keeps it out of any exported type library.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTEqualizer2Events), typeof(_INCTEqualizer2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTEqualizer2Events_Event
    {
        event _INCTEqualizer2Events_MouseDownEventHandler MouseDown;
        
        event _INCTEqualizer2Events_MouseUpEventHandler MouseUp;
        
        event _INCTEqualizer2Events_ValueChangeEventHandler ValueChange;
    }
    
    /// <summary>
    /// Event view of the face-colored volume button, subscribed through
    /// _INCTVolumeButtonB2Events_EventProvider. Its three events match the ones declared on
    /// VELRETORVolumeButtonB2Class.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTVolumeButtonB2Events), typeof(_INCTVolumeButtonB2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTVolumeButtonB2Events_Event
    {
        event _INCTVolumeButtonB2Events_MouseUpEventHandler MouseUp;
        
        event _INCTVolumeButtonB2Events_MouseDownEventHandler MouseDown;
        
        event _INCTVolumeButtonB2Events_ValueChangeEventHandler ValueChange;
    }
    
    /// <summary>
    /// Event view of the property-less slider. ValueChange is the only way managed code learns of
    /// value changes on this control.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTSliderA2Events), typeof(_INCTSliderA2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTSliderA2Events_Event
    {
        event _INCTSliderA2Events_ValueChangeEventHandler ValueChange;
        
        event _INCTSliderA2Events_MouseUpEventHandler MouseUp;
        
        event _INCTSliderA2Events_MouseDownEventHandler MouseDown;
    }
    
    /// <summary>
    /// Event view of the indicator-color volume button. It is the only volume control event
    /// interface that includes MouseClick.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTVolumeButtonA2Events), typeof(_INCTVolumeButtonA2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTVolumeButtonA2Events_Event
    {
        event _INCTVolumeButtonA2Events_MouseClickEventHandler MouseClick;
        
        event _INCTVolumeButtonA2Events_MouseDownEventHandler MouseDown;
        
        event _INCTVolumeButtonA2Events_MouseUpEventHandler MouseUp;
        
        event _INCTVolumeButtonA2Events_ValueChangeEventHandler ValueChange;
    }
    
    /// <summary>
    /// Event view of the first transport control, with mouse events only and no value or volume
    /// event.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTPlayButton2Events), typeof(_INCTPlayButton2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTPlayButton2Events_Event
    {
        event _INCTPlayButton2Events_MouseDownEventHandler MouseDown;
        
        event _INCTPlayButton2Events_MouseClickEventHandler MouseClick;
        
        event _INCTPlayButton2Events_MouseUpEventHandler MouseUp;
    }
    
    /// <summary>
    /// Event view of the second transport control. It adds ChangeVolume to the three mouse events,
    /// all subscribed through _INCTPlayButtonB2Events_EventProvider.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTPlayButtonB2Events), typeof(_INCTPlayButtonB2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTPlayButtonB2Events_Event
    {
        event _INCTPlayButtonB2Events_MouseDownEventHandler MouseDown;
        
        event _INCTPlayButtonB2Events_MouseClickEventHandler MouseClick;
        
        event _INCTPlayButtonB2Events_MouseUpEventHandler MouseUp;
        
        /// <summary>
        /// The only event in this file not named after a mouse action or a value change. It shares
        /// its name with the ChangeVolume method of INCTPlayButtonB2.
        /// </summary>
        event _INCTPlayButtonB2Events_ChangeVolumeEventHandler ChangeVolume;
    }
    
    /// <summary>
    /// Event view of the strip-color slider, subscribed through _INCTSliderB2Events_EventProvider.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTSliderB2Events), typeof(_INCTSliderB2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTSliderB2Events_Event
    {
        event _INCTSliderB2Events_ValueChangeEventHandler ValueChange;
        
        event _INCTSliderB2Events_MouseUpEventHandler MouseUp;
        
        event _INCTSliderB2Events_MouseDownEventHandler MouseDown;
    }
    
    /// <summary>
    /// Event view of the flat button: three mouse events and nothing else.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTFlatButton2Events), typeof(_INCTFlatButton2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTFlatButton2Events_Event
    {
        event _INCTFlatButton2Events_MouseDownEventHandler MouseDown;
        
        event _INCTFlatButton2Events_MouseUpEventHandler MouseUp;
        
        event _INCTFlatButton2Events_MouseClickEventHandler MouseClick;
    }
    
    /// <summary>
    /// Event view of the flat slider. Its ValueChange event is the counterpart of the SetValue
    /// method on INCTFlatSlider2.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTFlatSlider2Events), typeof(_INCTFlatSlider2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTFlatSlider2Events_Event
    {
        event _INCTFlatSlider2Events_MouseDownEventHandler MouseDown;
        
        event _INCTFlatSlider2Events_MouseUpEventHandler MouseUp;
        
        event _INCTFlatSlider2Events_ValueChangeEventHandler ValueChange;
    }
    
    /// <summary>
    /// Event view of the step button. Its four events match those declared on
    /// VELRETORStepButton2Class.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_INCTStepButton2Events), typeof(_INCTStepButton2Events_EventProvider))]
    [TypeLibTypeAttribute(16)]
    [ComVisibleAttribute(false)]
    public interface _INCTStepButton2Events_Event
    {
        event _INCTStepButton2Events_MouseClickEventHandler MouseClick;
        
        event _INCTStepButton2Events_MouseDownEventHandler MouseDown;
        
        event _INCTStepButton2Events_MouseUpEventHandler MouseUp;
        
        event _INCTStepButton2Events_ValueChangeEventHandler ValueChange;
    }
    /// <summary>
    /// Values run from 0 to 3 in declaration order and cross to the native side as integers, so
    /// inserting or reordering members would change what existing numbers mean. BorderStyle on the
    /// equalizer, the second transport control and the time display all use it.
    /// </summary>
    public enum BorderEnum
    {
        bNone,
        bSingle,
        bLowered,
        bRaised
    }

    /// <summary>
    /// The native side sees the integer, not the name, so declaration order fixes the meaning:
    /// csStandart is 0 and csColorTransform is 1.
    /// </summary>
    public enum ColorStyleEnum
    {
        csStandart,
        csColorTransform
    }

    /// <summary>
    /// DigitStyle on the time display takes these values: dtNarrow 0, dtAverage 1, dtWide 2.
    /// </summary>
    public enum DigitEnum
    {
        dtNarrow,
        dtAverage,
        dtWide
    }

    /// <summary>
    /// SliderType on the equalizer takes these values: eqSlider1 0 and eqSlider2 1.
    /// </summary>
    public enum EqualizerSliderEnum
    {
        eqSlider1,
        eqSlider2
    }

    /// <summary>
    /// Colors come in pairs: each even value is a steady color, and the odd value after it is that
    /// color's Wink form. So for an even value v, v + 1 is its Wink variant; for example, icRed 2
    /// gives icWinkRed 3, and icFuchsia 10 gives icWinkFuchsia 11.
    /// </summary>
    public enum IndColorEnum
    {
        
        icLime = 0,
        
        icWinkLime = 1,
        
        icRed = 2,
        
        icWinkRed = 3,
        
        icYellow = 4,
        
        icWinkYellow = 5,
        
        icAqua = 6,
        
        icWinkAqua = 7,
        
        icBlue = 8,
        
        icWinkBlue = 9,
        
        icFuchsia = 10,
        
        icWinkFuchsia = 11,
    }

    /// <summary>
    /// The MousePointer properties of the volume, play and step buttons use these two values.
    /// </summary>
    public enum MousePtrEnum
    {
        
        mpDefault = 0,
        
        mpSpecial = 1,
    }

    /// <summary>
    /// The values are written out explicitly: oHorisontal is 0 and oVertical is 1.
    /// </summary>
    public enum OrientationEnum
    {
        
        oHorisontal = 0,
        
        oVertical = 1,
    }

    /// <summary>
    /// The three sizes are numbered 0 to 2 in ascending order, from ssSmall to ssLarge.
    /// </summary>
    public enum SliderSizeEnum
    {
        
        ssSmall = 0,
        
        ssNormal = 1,
        
        ssLarge = 2,
    }

    /// <summary>
    /// The eight styles pair up the same way: each even value names a direction, and the odd value
    /// after it is the mirrored form, for example vbsTop 4 and vbsMirrorTop 5. The Style property
    /// of VELRETORVolumeButtonB2Class takes these values.
    /// </summary>
    public enum VBStyleEnum
    {
        
        vbsRight = 0,
        
        vbsMirrorRight = 1,
        
        vbsLeft = 2,
        
        vbsMirrorLeft = 3,
        
        vbsTop = 4,
        
        vbsMirrorTop = 5,
        
        vbsDown = 6,
        
        vbsMirrorDown = 7,
    }
}
