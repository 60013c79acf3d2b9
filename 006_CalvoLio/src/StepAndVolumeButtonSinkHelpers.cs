/*
 * Receives event calls through three event interfaces and passes each one on to a delegate stored
 * in a public field of the helper object. Each method checks its field first, so an event with no
 * handler attached is dropped without error. Whoever holds a helper fills in or clears these
 * fields. Apart from them, the helpers keep only an integer field, m_dwCookie, which none of their
 * methods touch.
 */
namespace CalvoLio
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so COM clients reach the
    /// object only through the implemented event interface. FHidden marks the type as hidden in the
    /// type library.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _INCTStepButton2Events_SinkHelper : _INCTStepButton2Events
    {
        /// <summary>
        /// Starts at zero and is neither read nor written by this class's methods.
        /// </summary>
        public int m_dwCookie = 0;
        /// <summary>
        /// Each delegate field may hold null, meaning no handler. A combined delegate calls every
        /// handler it holds, in order.
        /// </summary>
        public _INCTStepButton2Events_MouseClickEventHandler m_MouseClickDelegate;
        public _INCTStepButton2Events_MouseDownEventHandler m_MouseDownDelegate;
        public _INCTStepButton2Events_MouseUpEventHandler m_MouseUpDelegate;
        public _INCTStepButton2Events_ValueChangeEventHandler m_ValueChangeDelegate;

        /// <summary>
        /// Internal, so only code in this assembly can create a helper.
        /// </summary>
        internal _INCTStepButton2Events_SinkHelper()
        {
        }

        public void MouseClick(bool inButton)
        {
            if (this.m_MouseClickDelegate != null)
            {
                // Any exception thrown by the handler propagates to the caller of MouseClick.
                this.m_MouseClickDelegate(inButton);
            }
        }

        public void MouseDown(bool inButton)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(inButton);
            }
        }

        public void MouseUp()
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate();
            }
        }

        public void ValueChange(int newValue)
        {
            if (this.m_ValueChangeDelegate != null)
            {
                // newValue is forwarded unchanged, with no range check here.
                this.m_ValueChangeDelegate(newValue);
            }
        }
    }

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

        public void MouseClick(bool inButton)
        {
            if (this.m_MouseClickDelegate != null)
            {
                this.m_MouseClickDelegate(inButton);
            }
        }

        public void MouseDown(bool inButton)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(inButton);
            }
        }

        public void MouseUp()
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate();
            }
        }

        public void ValueChange(int newValue)
        {
            if (this.m_ValueChangeDelegate != null)
            {
                this.m_ValueChangeDelegate(newValue);
            }
        }
    }

    /// <summary>
    /// Unlike the other two helpers, this one has no MouseClick, and its MouseDown takes no
    /// inButton argument, matching the shape of its interface.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _INCTVolumeButtonB2Events_SinkHelper : _INCTVolumeButtonB2Events
    {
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
            // The handler receives no arguments, since this interface's MouseDown carries none.
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate();
            }
        }

        public void ValueChange(int newValue)
        {
            if (this.m_ValueChangeDelegate != null)
            {
                // If no handler is set, the new value is simply dropped.
                this.m_ValueChangeDelegate(newValue);
            }
        }
    }
}
