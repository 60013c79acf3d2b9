/*
 * Three sealed classes receive event calls from COM controls through the matching event
 * interfaces. Each method passes its call on to the public delegate field for the same event.
 * Callers subscribe by assigning those fields, and a field left null turns its event into a no-op.
 * Each class also carries an integer cookie field, which starts at zero and which none of these
 * methods reads.
 */
namespace CalvoLio
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ClassInterfaceType.None exposes only the implemented event interface to COM, with no
    /// generated class interface, and FHidden keeps the type out of type-library browsing lists.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class _INCTFlatButton2Events_SinkHelper : _INCTFlatButton2Events
    {
        
        /// <summary>
        /// Public so that subscribing code can set or combine the handler directly; each interface
        /// method is backed by one delegate field.
        /// </summary>
        public _INCTFlatButton2Events_MouseDownEventHandler m_MouseDownDelegate;
        
        public _INCTFlatButton2Events_MouseUpEventHandler m_MouseUpDelegate;
        
        public _INCTFlatButton2Events_MouseClickEventHandler m_MouseClickDelegate;
        
        public int m_dwCookie;
        
        
        public void MouseDown()
        {
            // Checking for null first means a mouse-down raised before any handler is assigned is
            // dropped instead of throwing NullReferenceException; every forwarding method below
            // follows the same pattern.
            if ((this.m_MouseDownDelegate != null))
            {
                this.m_MouseDownDelegate();
            }
        }
        
        
        public void MouseUp()
        {
            if ((this.m_MouseUpDelegate != null))
            {
                this.m_MouseUpDelegate();
            }
        }
        
        
        public void MouseClick()
        {
            if ((this.m_MouseClickDelegate != null))
            {
                this.m_MouseClickDelegate();
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create a sink; every handler starts unset
        /// and the cookie starts at zero.
        /// </summary>
        internal _INCTFlatButton2Events_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_MouseDownDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_MouseClickDelegate = null;
        }
    }

    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class _INCTSliderB2Events_SinkHelper : _INCTSliderB2Events
    {
        
        /// <summary>
        /// The slider sink pairs the mouse events with a value-change handler that takes an int.
        /// </summary>
        public _INCTSliderB2Events_ValueChangeEventHandler m_ValueChangeDelegate;
        
        public _INCTSliderB2Events_MouseUpEventHandler m_MouseUpDelegate;
        
        public _INCTSliderB2Events_MouseDownEventHandler m_MouseDownDelegate;
        
        public int m_dwCookie;
        
        
        public void ValueChange(int newValue)
        {
            if ((this.m_ValueChangeDelegate != null))
            {
                // The new value is passed through unchanged, so a ValueChange(42) call reaches the
                // handler as 42.
                this.m_ValueChangeDelegate(newValue);
            }
        }
        
        
        public void MouseUp()
        {
            if ((this.m_MouseUpDelegate != null))
            {
                this.m_MouseUpDelegate();
            }
        }
        
        
        public void MouseDown()
        {
            if ((this.m_MouseDownDelegate != null))
            {
                this.m_MouseDownDelegate();
            }
        }

        internal _INCTSliderB2Events_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ValueChangeDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_MouseDownDelegate = null;
        }
    }


    /// <summary>
    /// Same shape as the other two sinks, but mouse-down and click carry an integer button argument
    /// while mouse-up carries none.
    /// </summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public sealed class _INCTPlayButton2Events_SinkHelper : _INCTPlayButton2Events
    {
        
        public _INCTPlayButton2Events_MouseDownEventHandler m_MouseDownDelegate;
        
        public _INCTPlayButton2Events_MouseClickEventHandler m_MouseClickDelegate;
        
        public _INCTPlayButton2Events_MouseUpEventHandler m_MouseUpDelegate;
        
        public int m_dwCookie;
        
        
        public void MouseDown(int button)
        {
            if ((this.m_MouseDownDelegate != null))
            {
                // The button argument goes to the handler as received; this class does not
                // interpret or range-check it.
                this.m_MouseDownDelegate(button);
            }
        }
        
        
        public void MouseClick(int button)
        {
            if ((this.m_MouseClickDelegate != null))
            {
                this.m_MouseClickDelegate(button);
            }
        }
        
        
        public void MouseUp()
        {
            if ((this.m_MouseUpDelegate != null))
            {
                this.m_MouseUpDelegate();
            }
        }

        internal _INCTPlayButton2Events_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_MouseDownDelegate = null;
            this.m_MouseClickDelegate = null;
            this.m_MouseUpDelegate = null;
        }
    }
}
