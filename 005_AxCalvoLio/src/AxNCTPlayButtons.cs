/*
 * Wraps two ActiveX controls so that Windows Forms code can host them as controls, forward
 * property and method calls to them, and receive their events as .NET events. Each wrapper class
 * passes its CLSID string to AxHost. AttachInterfaces stores the control's COM interface in ocx,
 * and CreateSink connects a multicaster to the control's event interface. Every property and
 * method checks ocx first and throws InvalidActiveXStateException while it is null. Events run the
 * other way: the COM control calls the multicaster, which wraps the arguments in a small data
 * class and calls the owning wrapper's internal Raise method, which invokes any attached handlers
 * with the wrapper as sender.
 */
namespace AxCalvoLio
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    using System.Windows.Forms;
    using AxHost = System.Windows.Forms.AxHost;

    /// <summary>
    /// This CLSID is the same one passed as a string to the base constructor below, so the two must
    /// be kept identical.
    /// </summary>
    [AxHost.ClsidAttribute("{eb6440cf-df0d-4cbb-a2b2-25675a3b497f}")]
    [DefaultEvent("MouseDownEvent")]
    [DesignTimeVisible(true)]
    public class AxNCTPlayButton2 : AxHost
    {
        /// <summary>
        /// Typed COM interface of the hosted control. It is null until AttachInterfaces succeeds,
        /// and every property and method checks it before use.
        /// </summary>
        private CalvoLio.INCTPlayButton2 ocx;
        /// <summary>
        /// Created in CreateSink and handed to the connection point; it receives the control's COM
        /// event calls and forwards them back to this wrapper.
        /// </summary>
        private AxNCTPlayButton2EventMulticaster eventMulticaster;
        /// <summary>
        /// Handle for the event connection made in CreateSink, used by DetachSink to disconnect; it
        /// stays null if CreateSink failed before assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Passes the CLSID as a string to AxHost, which creates the ActiveX control from it.
        /// </summary>
        public AxNCTPlayButton2() : base("eb6440cf-df0d-4cbb-a2b2-25675a3b497f")
        {
        }

        /// <summary>
        /// Hidden keeps the designer from writing this property into generated code. DispId 10 is
        /// the dispatch id of the matching member on the COM interface. Like every property here,
        /// both accessors throw while ocx is null and otherwise pass the value straight through, so
        /// the wrapper never holds a copy of its own.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
        public virtual bool Flat
        {
            get
            {
                if (this.ocx == null)
                {
                    // The exception records the member name and the kind of access attempted, so
                    // the failing call can be told apart from the message.
                    throw new AxHost.InvalidActiveXStateException("Flat", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Flat;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Flat", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Flat = value;
            }
        }

        /// <summary>
        /// On this control Pause is a property; the other wrapper below exposes Pause as a method
        /// instead.
        /// </summary>
        [DispId(11)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Pause
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Pause", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Pause;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Pause", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Pause = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual bool BorderVisible
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BorderVisible", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderVisible;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BorderVisible", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderVisible = value;
            }
        }

        /// <summary>
        /// Uses the control's own enum type and passes it through unchanged, with no mapping to
        /// Windows Forms cursors.
        /// </summary>
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual CalvoLio.MousePtrEnum MousePointer
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MousePointer;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// Each of the five BtnEnabled properties reads or writes one flag on the control; since
        /// the wrapper stores nothing, a read always returns the control's current value.
        /// </summary>
        [DispId(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool PlayBtnEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PlayBtnEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayBtnEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PlayBtnEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PlayBtnEnabled = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual bool StopBtnEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StopBtnEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StopBtnEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StopBtnEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StopBtnEnabled = value;
            }
        }

        /// <summary>
        /// 0x10 is 16, continuing the run of ids from 10 up to 0x13, which is 19; each id must stay
        /// unique within the interface.
        /// </summary>
        [DispId(0x10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool NextBtnEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("NextBtnEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NextBtnEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("NextBtnEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NextBtnEnabled = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x11)]
        public virtual bool PreviousBtnEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PreviousBtnEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PreviousBtnEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PreviousBtnEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PreviousBtnEnabled = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x12)]
        public virtual bool RecordBtnEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RecordBtnEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecordBtnEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RecordBtnEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecordBtnEnabled = value;
            }
        }

        /// <summary>
        /// ComAliasName records that the COM side holds this colour as an unsigned 32-bit OLE
        /// colour, while .NET code works with a Color.
        /// </summary>
        [DispId(0x13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual Color Color
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Color", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor converts the OLE value; for example the value 0x000000FF,
                // whose low byte is the red channel, comes back as an opaque red.
                return AxHost.GetColorFromOleColor(this.ocx.Color);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Color", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // GetOleColorFromColor does the reverse conversion before the value reaches the
                // control, so only the red, green and blue parts of an ordinary colour are carried
                // over.
                this.ocx.Color = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The Event suffix keeps these events apart from the MouseDown, MouseClick and MouseUp
        /// events AxHost inherits from Control; the delegate types carry the control's argument
        /// classes below.
        /// </summary>
        public event _INCTPlayButton2Events_MouseDownEventHandler MouseDownEvent;

        public event _INCTPlayButton2Events_MouseClickEventHandler MouseClickEvent;

        /// <summary>
        /// MouseUp carries no data from the control, so it uses plain EventHandler with an empty
        /// EventArgs.
        /// </summary>
        public event EventHandler MouseUpEvent;

        /// <summary>
        /// Forwards a call to the control's _OnTimer. Like every method wrapper here, it throws
        /// InvalidActiveXStateException with MethodInvoke while ocx is null.
        /// </summary>
        public virtual void _OnTimer()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("_OnTimer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._OnTimer();
        }

        /// <summary>
        /// Passes both strings to the control unchanged; the wrapper does no checking of them.
        /// </summary>
        public virtual void Register(string bstrUser, string bstrPassword)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Register", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Register(bstrUser, bstrPassword);
        }

        /// <summary>
        /// Relies on ocx having been set by AttachInterfaces, since the connection is made on that
        /// object. It builds the multicaster and opens a connection point for the control's event
        /// interface. Any failure is swallowed, which leaves properties and methods working but
        /// none of the three events ever raised.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxNCTPlayButton2EventMulticaster(this);
                // The type argument names the COM source interface to connect, and it has to be
                // the interface the multicaster implements.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(CalvoLio._INCTPlayButton2Events));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Undoes CreateSink by disconnecting the cookie. If CreateSink had failed, cookie is null;
        /// the exception that follows is swallowed, along with any other failure during disconnect.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Casts the object returned by GetOcx to the control's interface. If GetOcx or the cast
        /// throws, the exception is swallowed and ocx keeps its earlier value, null on the first
        /// attach, so later calls throw InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (CalvoLio.INCTPlayButton2)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called by the multicaster. The null check skips the call when no handler is attached,
        /// because invoking a null delegate would throw.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _INCTPlayButton2Events_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern for MouseClickEvent: does nothing when no handler is attached.
        /// </summary>
        internal void RaiseOnMouseClickEvent(object sender, _INCTPlayButton2Events_MouseClickEvent e)
        {
            if (this.MouseClickEvent != null)
            {
                this.MouseClickEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern for MouseUpEvent, passing on the empty EventArgs built by the multicaster.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, EventArgs e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }

    /// <summary>
    /// Carries the integer the control passed with its MouseDown event; the public field is set
    /// once by the constructor and is not interpreted here.
    /// </summary>
    public class _INCTPlayButton2Events_MouseDownEvent
    {
        public int ctlButton;

        public _INCTPlayButton2Events_MouseDownEvent(int ctlButton)
        {
            this.ctlButton = ctlButton;
        }
    }

    /// <summary>
    /// Carries the integer the control passed with its MouseClick event, stored as given.
    /// </summary>
    public class _INCTPlayButton2Events_MouseClickEvent
    {
        public int ctlButton;

        public _INCTPlayButton2Events_MouseClickEvent(int ctlButton)
        {
            this.ctlButton = ctlButton;
        }
    }

    /// <summary>
    /// ClassInterface None means COM sees only the implemented event interface, not a generated
    /// class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxNCTPlayButton2EventMulticaster : CalvoLio._INCTPlayButton2Events
    {
        /// <summary>
        /// The wrapper that owns this sink; every event is routed through its internal Raise
        /// methods.
        /// </summary>
        private AxNCTPlayButton2 parent;

        public AxNCTPlayButton2EventMulticaster(AxNCTPlayButton2 parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Called by the control when it fires MouseDown. Passes the wrapper, not this sink, as
        /// sender, so handlers see the control they attached to.
        /// </summary>
        public virtual void MouseDown(int ctlButton)
        {
            _INCTPlayButton2Events_MouseDownEvent e = new _INCTPlayButton2Events_MouseDownEvent(ctlButton);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        /// <summary>
        /// Called by the control when it fires MouseClick; ctlButton is wrapped unchanged, so a 2
        /// from the control reaches handlers as e.ctlButton equal to 2.
        /// </summary>
        public virtual void MouseClick(int ctlButton)
        {
            _INCTPlayButton2Events_MouseClickEvent e = new _INCTPlayButton2Events_MouseClickEvent(ctlButton);
            this.parent.RaiseOnMouseClickEvent(this.parent, e);
        }

        /// <summary>
        /// The control passes no arguments for MouseUp, so a fresh empty EventArgs is sent.
        /// </summary>
        public virtual void MouseUp()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }
    }

    /// <summary>
    /// Second wrapper, built the same way as AxNCTPlayButton2 but with its own CLSID, interface and
    /// sink, and a fourth event, ChangeVolume.
    /// </summary>
    [AxHost.ClsidAttribute("{8976d249-cdcd-4870-acb3-2a46917794c5}")]
    [DefaultEvent("MouseDownEvent")]
    [DesignTimeVisible(true)]
    public class AxNCTPlayButtonB2 : AxHost
    {
        /// <summary>
        /// COM interface of this control. It is null until AttachInterfaces succeeds, and every
        /// member below checks it.
        /// </summary>
        private CalvoLio.INCTPlayButtonB2 ocx;
        /// <summary>
        /// Sink created in CreateSink that turns this control's COM events into calls on the Raise
        /// methods.
        /// </summary>
        private AxNCTPlayButtonB2EventMulticaster eventMulticaster;
        /// <summary>
        /// Connection handle kept for DetachSink; it stays null if CreateSink failed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The CLSID string here must match the ClsidAttribute above.
        /// </summary>
        public AxNCTPlayButtonB2() : base("8976d249-cdcd-4870-acb3-2a46917794c5")
        {
        }

        /// <summary>
        /// DispIds on this wrapper start at 11. BorderStyle passes the control's own enum through
        /// unchanged; it is separate from any Windows Forms border setting.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual CalvoLio.BorderEnum BorderStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderStyle = value;
            }
        }

        /// <summary>
        /// The three Show properties each pass one flag straight to the control, with the same null
        /// check on ocx.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual bool ShowButtonRecord
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowButtonRecord", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowButtonRecord;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowButtonRecord", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowButtonRecord = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual bool ShowPositionControls
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowPositionControls", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowPositionControls;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowPositionControls", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowPositionControls = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual bool ShowVolumeControls
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowVolumeControls", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowVolumeControls;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowVolumeControls", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowVolumeControls = value;
            }
        }

        /// <summary>
        /// Same OLE colour conversion as Color on the first wrapper, applied in both directions.
        /// </summary>
        [DispId(15)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Color BorderColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Converts the border colour from its OLE form to Color, as AxNCTPlayButton2.Color does.
                return AxHost.GetColorFromOleColor(this.ocx.BorderColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Exposed as CtlEnabled so it is distinct from the Enabled property inherited from
        /// Control. Both accessors go to the control's own Enabled member and leave the hosting
        /// control's Enabled untouched.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x10)]
        public virtual bool CtlEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }

        /// <summary>
        /// A byte passed through unchanged with no range check, so any value from 0 to 255 reaches
        /// the control.
        /// </summary>
        [DispId(0x11)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual byte EnableButtons
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("EnableButtons", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EnableButtons;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("EnableButtons", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EnableButtons = value;
            }
        }

        /// <summary>
        /// Forwards a single flag to the control's Mute member.
        /// </summary>
        [DispId(0x12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Mute
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Mute", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Mute;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Mute", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Mute = value;
            }
        }

        public event _INCTPlayButtonB2Events_MouseDownEventHandler MouseDownEvent;

        public event _INCTPlayButtonB2Events_MouseClickEventHandler MouseClickEvent;

        public event EventHandler MouseUpEvent;

        /// <summary>
        /// Raised when the control fires ChangeVolume, carrying the volume the control reports.
        /// </summary>
        public event _INCTPlayButtonB2Events_ChangeVolumeEventHandler ChangeVolumeEvent;

        /// <summary>
        /// Forwards to the control's _OnTimer, throwing while ocx is null.
        /// </summary>
        public virtual void _OnTimer()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("_OnTimer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx._OnTimer();
        }

        /// <summary>
        /// Forwards volume unchanged with no range check. Any ChangeVolumeEvent that follows comes
        /// from the control firing its own event, not from this method.
        /// </summary>
        public virtual void ChangeVolume(int volume)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ChangeVolume(volume);
        }

        /// <summary>
        /// Play, Pause, Stop and Record each forward a call with no arguments and throw
        /// InvalidActiveXStateException while ocx is null.
        /// </summary>
        public virtual void Play()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Play", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Play();
        }

        public virtual void Pause()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Pause", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Pause();
        }

        public virtual void Stop()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Stop", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Stop();
        }

        public virtual void Record()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Record", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Record();
        }

        /// <summary>
        /// Passes both strings to the control unchanged.
        /// </summary>
        public virtual void Register(string bstrUser, string bstrPassword)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Register", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Register(bstrUser, bstrPassword);
        }

        /// <summary>
        /// Builds the sink and connects it to _INCTPlayButtonB2Events. On any failure the exception
        /// is swallowed, and none of the four events are raised.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxNCTPlayButtonB2EventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(CalvoLio._INCTPlayButtonB2Events));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Disconnects the cookie. A null cookie or a failed disconnect is swallowed.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// A failed GetOcx or cast is swallowed, leaving ocx as it was, null on the first attach.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (CalvoLio.INCTPlayButtonB2)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called by the sink; does nothing when no handler is attached.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _INCTPlayButtonB2Events_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseClickEvent(object sender, _INCTPlayButtonB2Events_MouseClickEvent e)
        {
            if (this.MouseClickEvent != null)
            {
                this.MouseClickEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, EventArgs e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Same null-checked invoke for the volume event.
        /// </summary>
        internal void RaiseOnChangeVolumeEvent(object sender, _INCTPlayButtonB2Events_ChangeVolumeEvent e)
        {
            if (this.ChangeVolumeEvent != null)
            {
                this.ChangeVolumeEvent(sender, e);
            }
        }
    }

    /// <summary>
    /// Holds the button value the control passed with MouseDown, stored as given.
    /// </summary>
    public class _INCTPlayButtonB2Events_MouseDownEvent
    {
        public int button;

        public _INCTPlayButtonB2Events_MouseDownEvent(int button)
        {
            this.button = button;
        }
    }

    /// <summary>
    /// Holds the button value the control passed with MouseClick, stored as given.
    /// </summary>
    public class _INCTPlayButtonB2Events_MouseClickEvent
    {
        public int button;

        public _INCTPlayButtonB2Events_MouseClickEvent(int button)
        {
            this.button = button;
        }
    }

    /// <summary>
    /// Holds the volume the control reported with ChangeVolume, stored as given.
    /// </summary>
    public class _INCTPlayButtonB2Events_ChangeVolumeEvent
    {
        public int volume;

        public _INCTPlayButtonB2Events_ChangeVolumeEvent(int volume)
        {
            this.volume = volume;
        }
    }

    /// <summary>
    /// COM sees only the implemented event interface, because no class interface is generated.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxNCTPlayButtonB2EventMulticaster : CalvoLio._INCTPlayButtonB2Events
    {
        private AxNCTPlayButtonB2 parent;

        public AxNCTPlayButtonB2EventMulticaster(AxNCTPlayButtonB2 parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Wraps the button value and raises MouseDownEvent with the wrapper as sender.
        /// </summary>
        public virtual void MouseDown(int button)
        {
            _INCTPlayButtonB2Events_MouseDownEvent e = new _INCTPlayButtonB2Events_MouseDownEvent(button);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        public virtual void MouseClick(int button)
        {
            _INCTPlayButtonB2Events_MouseClickEvent e = new _INCTPlayButtonB2Events_MouseClickEvent(button);
            this.parent.RaiseOnMouseClickEvent(this.parent, e);
        }

        /// <summary>
        /// The control passes no arguments for MouseUp, so a fresh empty EventArgs is sent.
        /// </summary>
        public virtual void MouseUp()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        /// <summary>
        /// Called when the control reports a volume change. The int is wrapped unchanged, so a
        /// reported 50 reaches handlers as e.volume equal to 50, with the wrapper as sender.
        /// </summary>
        public virtual void ChangeVolume(int volume)
        {
            _INCTPlayButtonB2Events_ChangeVolumeEvent e = new _INCTPlayButtonB2Events_ChangeVolumeEvent(volume);
            this.parent.RaiseOnChangeVolumeEvent(this.parent, e);
        }
    }
}
