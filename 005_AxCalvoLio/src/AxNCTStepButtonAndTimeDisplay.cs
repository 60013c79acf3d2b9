#pragma warning disable 1591

namespace AxCalvoLio {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// DesignTimeVisible lets the designer show the wrapper, and DefaultEvent makes MouseClickEvent
    /// the handler the designer creates by default. The class id in ClsidAttribute is the same
    /// string given to the base constructor, and the two must stay equal.
    /// </summary>
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.ComponentModel.DefaultEvent("MouseClickEvent")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{cd84d26a-778b-4575-8eb1-9e6985bd6b85}")]
    public class AxNCTStepButton2 : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// Typed interface to the live control, null until AttachInterfaces succeeds. If the cast
        /// there fails the exception is swallowed, ocx stays null, and every property and method of
        /// this class then throws InvalidActiveXStateException.
        /// </summary>
        private CalvoLio.INCTStepButton2 ocx;
        
        /// <summary>
        /// Receives the control's event callbacks once CreateSink has connected it, and holds this
        /// wrapper as its parent so it can call the Raise methods.
        /// </summary>
        private AxNCTStepButton2EventMulticaster eventMulticaster;
        
        /// <summary>
        /// Handle for the connection made in CreateSink, which DetachSink needs to disconnect. If
        /// CreateSink failed this is still null, and the exception from the Disconnect call is then
        /// absorbed by DetachSink's catch.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Backing delegate for MouseClickEvent, null while nobody is subscribed; the add and
        /// remove accessors below are the only writers.
        /// </summary>
        private _INCTStepButton2Events_MouseClickEventHandler _INCTStepButton2Events_MouseClickEvent;

        private _INCTStepButton2Events_MouseDownEventHandler _INCTStepButton2Events_MouseDownEvent;

        /// <summary>
        /// Plain EventHandler, since the control's MouseUp callback carries no arguments.
        /// </summary>
        private System.EventHandler _INCTStepButton2Events_MouseUpEvent;

        private _INCTStepButton2Events_ValueChangeEventHandler _INCTStepButton2Events_ValueChangeEvent;

        /// <summary>
        /// AxHost creates the ActiveX control from this class id string.
        /// </summary>
        public AxNCTStepButton2() : 
                base("cd84d26a-778b-4575-8eb1-9e6985bd6b85") {
        }

        /// <summary>
        /// Hidden keeps the designer from writing this value into generated initialization code,
        /// where reading it would need a live control. The DispId, 11 here, is the dispatch id the
        /// control uses for the member, so these numbers must not be changed.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(11)]
        public virtual int Value {
            get {
                // Before AttachInterfaces has run, or after its cast failed, ocx is null, and the
                // caller gets an exception naming the property and whether it was a get or a set.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Value", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Value;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Value", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Value = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(12)]
        public virtual int Max {
            // Max and Min go straight to the control; the wrapper does not check that Min is not
            // above Max or that Value lies between them.
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Max", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Max;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Max", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Max = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(13)]
        public virtual int Min {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Min", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Min;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Min", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Min = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(14)]
        public virtual double Speed {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Speed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Speed;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Speed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Speed = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(15)]
        public virtual bool CtlEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(16)]
        public virtual CalvoLio.MousePtrEnum MousePointer {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The enum value is passed through unchanged in both directions.
                return ocx.MousePointer;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }
        
        /// <summary>
        /// ComAliasName marks the COM value as a 32-bit OLE color. The getter converts it to a
        /// System.Drawing.Color and the setter converts back, so pure red, Color.FromArgb(255, 0,
        /// 0), travels to the control as 0x000000FF, with the blue byte highest and red lowest.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [DispIdAttribute(17)]
        public virtual System.Drawing.Color Color {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Color", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.Color);
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Color", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Color = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// Synchronized makes add and remove lock on this instance, so two threads subscribing at
        /// once cannot lose a handler. Delegate.Combine on a null field returns just the new
        /// handler, and removing the last handler sets the field back to null, which the Raise
        /// methods test for.
        /// </summary>
        public event _INCTStepButton2Events_MouseClickEventHandler MouseClickEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._INCTStepButton2Events_MouseClickEvent = ((_INCTStepButton2Events_MouseClickEventHandler)(System.Delegate.Combine(this._INCTStepButton2Events_MouseClickEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._INCTStepButton2Events_MouseClickEvent = ((_INCTStepButton2Events_MouseClickEventHandler)(System.Delegate.Remove(this._INCTStepButton2Events_MouseClickEvent, value)));
            }
        }

        /// <summary>
        /// Same accessor pattern as MouseClickEvent; its backing field is read by
        /// RaiseOnMouseDownEvent.
        /// </summary>
        public event _INCTStepButton2Events_MouseDownEventHandler MouseDownEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._INCTStepButton2Events_MouseDownEvent = ((_INCTStepButton2Events_MouseDownEventHandler)(System.Delegate.Combine(this._INCTStepButton2Events_MouseDownEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._INCTStepButton2Events_MouseDownEvent = ((_INCTStepButton2Events_MouseDownEventHandler)(System.Delegate.Remove(this._INCTStepButton2Events_MouseDownEvent, value)));
            }
        }

        /// <summary>
        /// Handlers get the wrapper as sender and a new empty EventArgs for each call from the
        /// control.
        /// </summary>
        public event System.EventHandler MouseUpEvent  {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._INCTStepButton2Events_MouseUpEvent = ((System.EventHandler)(System.Delegate.Combine(this._INCTStepButton2Events_MouseUpEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._INCTStepButton2Events_MouseUpEvent = ((System.EventHandler)(System.Delegate.Remove(this._INCTStepButton2Events_MouseUpEvent, value)));
            }
        }

        /// <summary>
        /// ValueChange handlers get the value the control reports, wrapped in
        /// _INCTStepButton2Events_ValueChangeEvent.
        /// </summary>
        public event _INCTStepButton2Events_ValueChangeEventHandler ValueChange {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._INCTStepButton2Events_ValueChangeEvent = ((_INCTStepButton2Events_ValueChangeEventHandler)(System.Delegate.Combine(this._INCTStepButton2Events_ValueChangeEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._INCTStepButton2Events_ValueChangeEvent = ((_INCTStepButton2Events_ValueChangeEventHandler)(System.Delegate.Remove(this._INCTStepButton2Events_ValueChangeEvent, value)));
            }
        }

        /// <summary>
        /// The wrapper does not change Value itself; the step taken and any ValueChange callback
        /// come from the control.
        /// </summary>
        public virtual void ScrollMinus() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollMinus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ScrollMinus();
        }
        
        public virtual void ScrollPlus() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollPlus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ScrollPlus();
        }
        
        /// <summary>
        /// Both strings are handed to the control as they are, with no checks in the wrapper.
        /// </summary>
        public virtual void Register(string bstrUser, string bstrPassword) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Register", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Register(bstrUser, bstrPassword);
        }
        
        /// <summary>
        /// Reads ocx, so it depends on AttachInterfaces having stored the interface first. The
        /// cookie looks up the connection point for _INCTStepButton2Events on the control and
        /// registers the multicaster there; any exception is swallowed, leaving the control hosted
        /// but with no events reaching this wrapper.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The multicaster has to exist before the cookie is built, because the cookie
                // registers that object as the sink.
                this.eventMulticaster = new AxNCTStepButton2EventMulticaster(this);
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(CalvoLio._INCTStepButton2Events));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Ends the connection made in CreateSink. Errors are ignored, including the case where no
        /// cookie was ever created.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// GetOcx returns the hosted control's object and the cast asks it for the typed interface.
        /// On failure the exception is dropped and ocx stays null, so later calls fail in their
        /// null checks rather than here.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((CalvoLio.INCTStepButton2)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// The null test covers the case with no subscribers. The sender passed in is the wrapper,
        /// set by the multicaster.
        /// </summary>
        internal void RaiseOnMouseClickEvent(object sender, _INCTStepButton2Events_MouseClickEvent e) {
            if ((this._INCTStepButton2Events_MouseClickEvent != null)) {
                this._INCTStepButton2Events_MouseClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseDownEvent(object sender, _INCTStepButton2Events_MouseDownEvent e) {
            if ((this._INCTStepButton2Events_MouseDownEvent != null)) {
                this._INCTStepButton2Events_MouseDownEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Called by the multicaster's MouseUp with an empty EventArgs.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, System.EventArgs e) {
            if ((this._INCTStepButton2Events_MouseUpEvent != null)) {
                this._INCTStepButton2Events_MouseUpEvent(sender, e);
            }
        }
        
        /// <summary>
        /// The delegate receives the event object built by the multicaster from the control's
        /// reported value.
        /// </summary>
        internal void RaiseOnValueChange(object sender, _INCTStepButton2Events_ValueChangeEvent e) {
            if ((this._INCTStepButton2Events_ValueChangeEvent != null)) {
                this._INCTStepButton2Events_ValueChangeEvent(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Carries the single bool the control passes with a click, exposed as a public field that
    /// handlers read directly.
    /// </summary>
    public class _INCTStepButton2Events_MouseClickEvent {
        
        public bool inButton;
        
        public _INCTStepButton2Events_MouseClickEvent(bool inButton) {
            this.inButton = inButton;
        }
    }
    
    /// <summary>
    /// Same shape as the click argument, filled from the control's MouseDown callback.
    /// </summary>
    public class _INCTStepButton2Events_MouseDownEvent {
        
        public bool inButton;
        
        public _INCTStepButton2Events_MouseDownEvent(bool inButton) {
            this.inButton = inButton;
        }
    }
    
    
    /// <summary>
    /// Holds the int from the control's ValueChange callback, exposed as a public field.
    /// </summary>
    public class _INCTStepButton2Events_ValueChangeEvent {
        
        public int value;
        
        public _INCTStepButton2Events_ValueChangeEvent(int value) {
            this.value = value;
        }
    }
    
    
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so the control
    /// sees this object only through _INCTStepButton2Events.
    /// </summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class AxNCTStepButton2EventMulticaster : CalvoLio._INCTStepButton2Events {
        
        /// <summary>
        /// The wrapper whose Raise methods receive every callback; it is set once in the
        /// constructor.
        /// </summary>
        private AxNCTStepButton2 parent;
        
        public AxNCTStepButton2EventMulticaster(AxNCTStepButton2 parent) {
            this.parent = parent;
        }
        
        /// <summary>
        /// Called by the control through the connection point. Passing parent as the sender lets
        /// handlers see the wrapper control rather than this multicaster.
        /// </summary>
        public virtual void MouseClick(bool inButton) {
            _INCTStepButton2Events_MouseClickEvent e = new _INCTStepButton2Events_MouseClickEvent(inButton);
            this.parent.RaiseOnMouseClickEvent(parent, e);
        }
        
        /// <summary>
        /// Builds a new argument object for each callback before handing it to the wrapper.
        /// </summary>
        public virtual void MouseDown(bool inButton) {
            _INCTStepButton2Events_MouseDownEvent e = new _INCTStepButton2Events_MouseDownEvent(inButton);
            this.parent.RaiseOnMouseDownEvent(parent, e);
        }
        
        /// <summary>
        /// The callback has no parameters, so a new empty EventArgs is sent on to handlers.
        /// </summary>
        public virtual void MouseUp() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnMouseUpEvent(parent, e);
        }
        
        /// <summary>
        /// The int from the control is wrapped once and passed on; handlers read it from the value
        /// field.
        /// </summary>
        public virtual void ValueChange(int value) {
            _INCTStepButton2Events_ValueChangeEvent e = new _INCTStepButton2Events_ValueChangeEvent(value);
            this.parent.RaiseOnValueChange(parent, e);
        }
    }
}

namespace AxCalvoLio
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;



    /// <summary>
    /// No DefaultEvent and no event sink here, since the time display exposes only properties and
    /// methods through its typed interface.
    /// </summary>
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{569003f3-d8d3-41d5-9513-7ccce93b4c88}")]
    public class AxNCTTimeDisplay2 : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Same role as in the step button: null until AttachInterfaces succeeds, and every member
        /// checks it before forwarding.
        /// </summary>
        private CalvoLio.INCTTimeDisplay2 ocx;

        /// <summary>
        /// The class id must match the one in the ClsidAttribute above, as AxHost creates the
        /// control from it.
        /// </summary>
        public AxNCTTimeDisplay2()
            : base("569003f3-d8d3-41d5-9513-7ccce93b4c88")
        {
        }
        
        /// <summary>
        /// The enum is passed through unchanged; DispId 11 ties the property to the control's
        /// dispatch id.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(11)]
        public virtual CalvoLio.BorderEnum BorderStyle {
            get {
                if ((this.ocx == null)) {
                    // InvalidActiveXStateException and ActiveXInvokeKind are nested types of
                    // AxHost and resolve here through inheritance, so this class does not need the
                    // full names the step button uses.
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderStyle = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(12)]
        public virtual CalvoLio.DigitEnum DigitStyle {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DigitStyle", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DigitStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DigitStyle", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DigitStyle = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(13)]
        public virtual bool ShowHours {
            // ShowHours, ShowMinutes, ShowSeconds and ShowMilliseconds are separate flags
            // forwarded one by one; any rule about which combinations the control accepts lives in
            // the control.
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowHours", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowHours;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowHours", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowHours = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(14)]
        public virtual bool ShowMinutes {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowMinutes", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowMinutes;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowMinutes", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowMinutes = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(15)]
        public virtual bool ShowSeconds {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowSeconds", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowSeconds;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowSeconds", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowSeconds = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(16)]
        public virtual bool ShowMilliseconds {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowMilliseconds", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowMilliseconds;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowMilliseconds", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowMilliseconds = value;
            }
        }
        
        /// <summary>
        /// The dispatch ids run 11 to 16 and then continue at 18; each number must match the
        /// control's own id for that member, so none may be renumbered.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(18)]
        public virtual bool ShowInscriptions {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowInscriptions", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowInscriptions;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ShowInscriptions", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowInscriptions = value;
            }
        }
        
        /// <summary>
        /// Hours, Minutes, Seconds and Milliseconds are forwarded without any range check, and
        /// SetTime is a second way to set the shown time.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(19)]
        public virtual int Hours {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Hours", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Hours;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Hours", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Hours = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(20)]
        public virtual int Minutes {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Minutes", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Minutes;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Minutes", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Minutes = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(21)]
        public virtual int Seconds {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Seconds", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Seconds;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Seconds", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Seconds = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(22)]
        public virtual int Milliseconds {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Milliseconds", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Milliseconds;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Milliseconds", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Milliseconds = value;
            }
        }
        
        /// <summary>
        /// GetColorFromOleColor and GetOleColorFromColor are inherited static helpers of AxHost, so
        /// they are called here without a qualifier; the conversion is the same as for the step
        /// button's Color.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(23)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        public virtual System.Drawing.Color DisplayColor {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DisplayColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.DisplayColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DisplayColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DisplayColor = GetOleColorFromColor(value);
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(24)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        public virtual System.Drawing.Color DigitColor {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DigitColor", ActiveXInvokeKind.PropertyGet);
                }
                // DigitColor, BorderColor and InscriptionsColor each use the same pair of
                // conversions, one per direction.
                return GetColorFromOleColor(this.ocx.DigitColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DigitColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DigitColor = GetOleColorFromColor(value);
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(25)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        public virtual System.Drawing.Color BorderColor {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("BorderColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.BorderColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("BorderColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderColor = GetOleColorFromColor(value);
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(26)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        public virtual System.Drawing.Color InscriptionsColor {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("InscriptionsColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.InscriptionsColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("InscriptionsColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InscriptionsColor = GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// Takes the whole time as one count of seconds, whatever the parameter's name; for example
        /// 3725 is 1 hour, 2 minutes and 5 seconds. The split into fields is done by the control.
        /// </summary>
        public virtual void SetTime(int millisec) {
            // The int is forwarded unchanged; the wrapper does no conversion or range check of its
            // own.
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetTime", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetTime(millisec);
        }
        
        /// <summary>
        /// Both strings go to the control as given, the same as in the step button's Register.
        /// </summary>
        public virtual void Register(string bstrUser, string bstrPassword) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("Register", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Register(bstrUser, bstrPassword);
        }
        
        /// <summary>
        /// Same pattern as the step button: a failed cast is swallowed and leaves ocx null, so
        /// later calls fail in their null checks.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((CalvoLio.INCTTimeDisplay2)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
    }
}
#pragma warning restore 1591
