namespace CalvoLio
{
    using System;
    using System.Runtime.InteropServices;

    public enum BorderEnum
    {
        bNone,
        bSingle,
        bLowered,
        bRaised
    }

    public enum ColorStyleEnum
    {
        csStandart,
        csColorTransform
    }

    public enum DigitEnum
    {
        dtNarrow,
        dtAverage,
        dtWide
    }

    public enum EqualizerSliderEnum
    {
        eqSlider1,
        eqSlider2
    }

    /// <summary>
    /// Relays COM connection-point callbacks to managed delegates; each method does nothing when
    /// its delegate is null, so a handler can be attached for only the events it needs.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _INCTStepButton2Events_SinkHelper : _INCTStepButton2Events
    {
        /// <summary>
        /// Holds the connection-point cookie for this sink; it stays 0 until the sink is advised,
        /// and the same value is needed to unadvise it later.
        /// </summary>
        public int m_dwCookie = 0;
        public _INCTStepButton2Events_MouseClickEventHandler m_MouseClickDelegate;
        public _INCTStepButton2Events_MouseDownEventHandler m_MouseDownDelegate;
        public _INCTStepButton2Events_MouseUpEventHandler m_MouseUpDelegate;
        public _INCTStepButton2Events_ValueChangeEventHandler m_ValueChangeDelegate;

        /// <summary>
        /// Internal constructor, so only code in this assembly can create sinks and wire them to a
        /// connection point.
        /// </summary>
        internal _INCTStepButton2Events_SinkHelper()
        {
        }

        public void MouseClick(bool a)
        {
            // A null delegate means no handler is attached; the event is dropped rather than
            // raised as an exception back into the COM caller.
            if (this.m_MouseClickDelegate != null)
            {
                this.m_MouseClickDelegate(a);
            }
        }

        public void MouseDown(bool a)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(a);
            }
        }

        public void MouseUp()
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate();
            }
        }

        public void ValueChange(int a)
        {
            if (this.m_ValueChangeDelegate != null)
            {
                this.m_ValueChangeDelegate(a);
            }
        }
    }

    /// <summary>
    /// Same relay pattern as the step button, for the A volume knob, with the same four events.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _INCTVolumeButtonA2Events_SinkHelper : _INCTVolumeButtonA2Events
    {
        public int m_dwCookie = 0;
        public _INCTVolumeButtonA2Events_MouseClickEventHandler m_MouseClickDelegate;
        public _INCTVolumeButtonA2Events_MouseDownEventHandler m_MouseDownDelegate;
        public _INCTVolumeButtonA2Events_MouseUpEventHandler m_MouseUpDelegate;
        public _INCTVolumeButtonA2Events_ValueChangeEventHandler m_ValueChangeDelegate;

        internal _INCTVolumeButtonA2Events_SinkHelper()
        {
        }

        public void MouseClick(bool a)
        {
            if (this.m_MouseClickDelegate != null)
            {
                this.m_MouseClickDelegate(a);
            }
        }

        public void MouseDown(bool a)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(a);
            }
        }

        public void MouseUp()
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate();
            }
        }

        public void ValueChange(int a)
        {
            if (this.m_ValueChangeDelegate != null)
            {
                this.m_ValueChangeDelegate(a);
            }
        }
    }

    /// <summary>
    /// The B volume knob reports no click event, and its MouseDown carries no argument, unlike the
    /// step button and the A knob.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _INCTVolumeButtonB2Events_SinkHelper : _INCTVolumeButtonB2Events
    {
        /// <summary>
        /// Cookie from advising this sink; it must be kept for unadvising.
        /// </summary>
        public int m_dwCookie = 0;
        public _INCTVolumeButtonB2Events_MouseUpEventHandler m_MouseUpDelegate;
        public _INCTVolumeButtonB2Events_MouseDownEventHandler m_MouseDownDelegate;
        public _INCTVolumeButtonB2Events_ValueChangeEventHandler m_ValueChangeDelegate;

        internal _INCTVolumeButtonB2Events_SinkHelper()
        {
        }

        public void MouseUp()
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate();
            }
        }

        public void MouseDown()
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate();
            }
        }

        public void ValueChange(int a)
        {
            if (this.m_ValueChangeDelegate != null)
            {
                this.m_ValueChangeDelegate(a);
            }
        }
    }

    /// <summary>
    /// TypeLibType 4160 combines the dual and dispatchable flags, so members can be called through
    /// IDispatch by these DispIds as well as through the vtable.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.Guid("DDBB8C98-5847-4EDC-8B4D-DD2218D7AC29"), System.Runtime.InteropServices.TypeLibType((short)4160)]
    public interface INCTAmpBar2 
    {
        /// <summary>
        /// This DispId has its high bit pattern of a hidden or restricted member, separate from the
        /// public 1-based ids; the leading underscore keeps that name.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610743808)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void _OnTimer();
        /// <summary>
        /// The declaration order of members sets the vtable layout, so members must not be
        /// reordered or inserted.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Move([System.Runtime.InteropServices.In] int left, [System.Runtime.InteropServices.In] int top, [System.Runtime.InteropServices.In] int width, [System.Runtime.InteropServices.In] int height);
        /// <summary>
        /// Both strings are marshalled as BSTRs and are passed in only; nothing is returned to the
        /// caller.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Register([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrUser, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrPassword);
    }

    /// <summary>
    /// Shares the timer and registration members of the amp bar but has no Move, so its DispIds
    /// start over at 1 for Register.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.Guid("AC90AC0E-14C8-43E8-9096-F7B1425A08F6"), System.Runtime.InteropServices.TypeLibType((short)4160)]
    public interface INCTCMU2 
    {
        [System.Runtime.InteropServices.DispId(1610743808)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void _OnTimer();
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Register([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrUser, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr), System.Runtime.InteropServices.In] string bstrPassword);
    }
}
