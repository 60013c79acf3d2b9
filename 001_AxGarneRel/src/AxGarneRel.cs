/*
 * Wraps a COM ActiveX control so it can be hosted as a Windows Forms control. The control is
 * identified by a fixed class id and reached through GarneRel.IAudioVisualizationEx2. AxHost first
 * calls AttachInterfaces to get the live interface into the ocx field. Every property and method
 * then forwards to that field, and each throws InvalidActiveXStateException while the field is
 * still null. Color properties convert between System.Drawing.Color and OLE color integers in both
 * directions. CreateSink and DetachSink connect and disconnect a sink object on the control's
 * event connection point.
 */
namespace AxGarneRel
{
    using GarneRel;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Resources;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// ClsidAttribute lets the designer and AxHost find the COM class. The same GUID string is
    /// passed to the base constructor, so the two must be kept equal. DesignTimeVisible(true) lets
    /// the wrapper appear on design surfaces.
    /// </summary>
    [DesignTimeVisible(true), AxHost.ClsidAttribute("{55c728b0-06b5-4d23-a3c7-040a2c8eaed2}")]
    public class AxAudioVisualizationEx2 : AxHost
    {
        /// <summary>
        /// DispId 38 is the dispatch id of this property on the COM interface. Hidden serialization
        /// keeps the Forms designer from writing this value into generated code, so it is read from
        /// the live control only at run time; the same holds for every property below.
        /// </summary>
        [DispId(38), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ChannelsConstants ArrayChannels
        {
            get
            {
                // When ocx is null, the control has not been created or attached yet, or the cast
                // in AttachInterfaces failed. The exception names the property and the kind of
                // access so the caller can tell which call came too early; every member in the
                // class uses this same guard.
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ArrayChannels", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArrayChannels;
            }
        }

        /// <summary>
        /// Read-only here, like ArrayChannels. The only member in this class that takes
        /// FrequencyConstants and ChannelsConstants as input is SetFormatArray.
        /// </summary>
        [DispId(39), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual FrequencyConstants ArrayFrequency
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ArrayFrequency", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArrayFrequency;
            }
        }

        /// <summary>
        /// A plain boolean passed straight through to the COM property in both directions, with no
        /// conversion.
        /// </summary>
        [DispId(32), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoRepaint
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoRepaint", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoRepaint;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoRepaint", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoRepaint = value;
            }
        }

        /// <summary>
        /// ComAliasName marks the COM side of this property as an unsigned 32-bit OLE color, not a
        /// managed Color.
        /// </summary>
        [ComAliasName("System.UInt32"), DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Color BackLineHighColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BackLineHighColor", ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor is the AxHost helper that turns the OLE value into a Color;
                // for example 0x000000FF comes back as red.
                return GetColorFromOleColor(this.ocx.BackLineHighColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BackLineHighColor", ActiveXInvokeKind.PropertySet);
                }
                // GetOleColorFromColor packs the color in OLE byte order, blue-green-red.
                // Color.Red (R=255, G=0, B=0) becomes 0x000000FF, and Color.Blue becomes
                // 0x00FF0000.
                this.ocx.BackLineHighColor = GetOleColorFromColor(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32"), DispId(17)]
        public virtual Color BackLineLowColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BackLineLowColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.BackLineLowColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BackLineLowColor", ActiveXInvokeKind.PropertySet);
                }
                // Same conversion as the other color setters; only the target COM property
                // differs.
                this.ocx.BackLineLowColor = GetOleColorFromColor(value);
            }
        }

        [DispId(18), ComAliasName("System.UInt32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Color BackLineMidColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BackLineMidColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.BackLineMidColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BackLineMidColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackLineMidColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Another OLE color property, converted through the same pair of AxHost helpers as the
        /// line and back-line colors.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(13), ComAliasName("System.UInt32")]
        public virtual Color BorderColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.BorderColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The enum value is passed to the COM property unchanged; no check here limits it to
        /// defined members of BorderTypeConstants.
        /// </summary>
        [DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual BorderTypeConstants BorderStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderStyle = value;
            }
        }

        /// <summary>
        /// Maps to ocx.BackColor under a different name. This keeps it apart from the BackColor
        /// that the wrapper inherits from Control, which describes the host window rather than the
        /// COM property.
        /// </summary>
        [ComAliasName("System.UInt32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(11)]
        public virtual Color CtlBackColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CtlBackColor", ActiveXInvokeKind.PropertyGet);
                }
                // Reads the COM control's own BackColor, not the inherited Control.BackColor.
                return GetColorFromOleColor(this.ocx.BackColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CtlBackColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Maps to ocx.AutoSize, renamed for the same reason as CtlBackColor: Control already
        /// defines an AutoSize property.
        /// </summary>
        [DispId(37), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CtlAutoSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CtlAutoSize", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CtlAutoSize", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoSize = value;
            }
        }

        /// <summary>
        /// An integer passed through unchanged; any range check on the value happens inside the COM
        /// control, not here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(31)]
        public virtual int BorderWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderWidth", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderWidth", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderWidth = value;
            }
        }

        /// <summary>
        /// Runs after the interface is attached, so that a sink can be hooked to the live control's
        /// events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster keeps a reference back to this wrapper. It must exist before the
                // cookie is built because it is the object handed to the connection point.
                this.eventMulticaster = new AxAudioVisualizationEx2EventMulticaster(this);
                // ConnectionPointCookie advises the sink on the connection point for
                // _IAudioVisualizationEx2Events and keeps the result so that DetachSink can undo
                // it. Any failure, including a null ocx, is caught and swallowed, which leaves
                // cookie unset and the control without events.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(GarneRel._IAudioVisualizationEx2Events));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Counterpart of CreateSink; it undoes the connection-point advise made there.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // If CreateSink never set cookie, this call throws; the catch below absorbs that
                // as well as any failure from Disconnect itself.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// FFT view and window settings are COM enum types passed through without conversion.
        /// </summary>
        [DispId(35), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual tagFFTVIEWTYPE FFTViewType
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FFTViewType", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFTViewType;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FFTViewType", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFTViewType = value;
            }
        }

        [DispId(34), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual tagFFTWINDOWTYPE FFTWindowType
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FFTWindowType", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFTWindowType;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FFTWindowType", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFTWindowType = value;
            }
        }

        /// <summary>
        /// HighPoint, MidPoint and the other integer settings go to the control as-is; this wrapper
        /// enforces no ordering or range between them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(26)]
        public virtual int HighPoint
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("HighPoint", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HighPoint;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("HighPoint", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HighPoint = value;
            }
        }

        /// <summary>
        /// AxHost calls this once the underlying COM object exists, and before any property access
        /// can succeed.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the raw COM object, and the cast queries it for
                // IAudioVisualizationEx2. If the cast throws, the exception is swallowed and ocx
                // stays null, so every later member throws InvalidActiveXStateException instead.
                this.ocx = (GarneRel.IAudioVisualizationEx2)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// An integer forwarded unchanged in both directions.
        /// </summary>
        [DispId(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int LineCount
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineCount", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LineCount;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineCount", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineCount = value;
            }
        }

        /// <summary>
        /// The line colors use the same OLE conversion as the back-line colors, with high, mid and
        /// low kept as separate COM properties.
        /// </summary>
        [ComAliasName("System.UInt32"), DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Color LineHighColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineHighColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.LineHighColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineHighColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineHighColor = GetOleColorFromColor(value);
            }
        }

        [ComAliasName("System.UInt32"), DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Color LineLowColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineLowColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.LineLowColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineLowColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineLowColor = GetOleColorFromColor(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32"), DispId(15)]
        public virtual Color LineMidColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineMidColor", ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.LineMidColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineMidColor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineMidColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The enum is forwarded without a check, as with the other tag-prefixed types.
        /// </summary>
        [DispId(36), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual tagLINETYPE LineType
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineType", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LineType;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineType", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineType = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(27)]
        public virtual int LineInterval
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineInterval", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LineInterval;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LineInterval", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineInterval = value;
            }
        }

        /// <summary>
        /// Forwarded unchanged, like HighPoint.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(25)]
        public virtual int MidPoint
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("MidPoint", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MidPoint;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("MidPoint", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MidPoint = value;
            }
        }

        /// <summary>
        /// A boolean forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(33)]
        public virtual bool ShowTicks
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ShowTicks", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowTicks;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ShowTicks", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowTicks = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(22)]
        public virtual int SpotHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SpotHeight", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SpotHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SpotHeight", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SpotHeight = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(23)]
        public virtual int SpotInterval
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SpotInterval", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SpotInterval;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SpotInterval", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SpotInterval = value;
            }
        }

        /// <summary>
        /// TickDelayTime and TickReleaseTime are plain integers; their units are not shown in this
        /// code, and they are forwarded as given.
        /// </summary>
        [DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TickDelayTime
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TickDelayTime", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TickDelayTime;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TickDelayTime", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TickDelayTime = value;
            }
        }

        [DispId(21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TickReleaseTime
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TickReleaseTime", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TickReleaseTime;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TickReleaseTime", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TickReleaseTime = value;
            }
        }

        /// <summary>
        /// YPos and XPos forward enum values of the COM types tagYPOS and tagXPOS.
        /// </summary>
        [DispId(28), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual tagYPOS YPos
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("YPos", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.YPos;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("YPos", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.YPos = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(29)]
        public virtual tagXPOS XPos
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("XPos", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XPos;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("XPos", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XPos = value;
            }
        }

        /// <summary>
        /// The base constructor receives the class id without braces. AxHost uses it to create the
        /// COM object when the control handle is made.
        /// </summary>
        public AxAudioVisualizationEx2() : base("55c728b0-06b5-4d23-a3c7-040a2c8eaed2")
        {
        }

        /// <summary>
        /// Passes both strings straight to the COM method; no null or empty check happens here.
        /// </summary>
        public virtual void Register(string bstrUser, string bstrPassword)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("Register", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Register(bstrUser, bstrPassword);
        }

        /// <summary>
        /// Forwards a repaint request to the COM control, separate from the Windows Forms
        /// Invalidate and Refresh methods on the host.
        /// </summary>
        public virtual void Repaint()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("Repaint", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Repaint();
        }

        /// <summary>
        /// The array goes by reference, so the COM method may replace the caller's array variable
        /// with another array or with null.
        /// </summary>
        public virtual void SendArray(ref Array inpArray)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("SendArray", ActiveXInvokeKind.MethodInvoke);
            }
            // Whatever the control writes back to inpArray is visible to the caller after this
            // returns.
            this.ocx.SendArray(ref inpArray);
        }

        /// <summary>
        /// Both enum values are forwarded in one call; this is the only write path in this class
        /// for the types that ArrayFrequency and ArrayChannels return.
        /// </summary>
        public virtual void SetFormatArray(GarneRel.FrequencyConstants frequency, GarneRel.ChannelsConstants channels)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("SetFormatArray", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFormatArray(frequency, channels);
        }

        /// <summary>
        /// Null until AttachInterfaces succeeds; every member tests it before use.
        /// </summary>
        private GarneRel.IAudioVisualizationEx2 ocx;
        /// <summary>
        /// Created in CreateSink and kept alive for as long as the event connection stays open.
        /// </summary>
        private AxAudioVisualizationEx2EventMulticaster eventMulticaster;
        /// <summary>
        /// Holds the connection-point advise made in CreateSink; DetachSink uses it to disconnect.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
    }

    /// <summary>
    /// ClassInterfaceType.None exposes only the implemented event interface to COM and no automatic
    /// class interface, so the connection point sees just _IAudioVisualizationEx2Events.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxAudioVisualizationEx2EventMulticaster : GarneRel._IAudioVisualizationEx2Events
    {
        /// <summary>
        /// Keeps the wrapper that owns this sink; one is created per CreateSink call.
        /// </summary>
        public AxAudioVisualizationEx2EventMulticaster(AxAudioVisualizationEx2 parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// A back reference to the hosting wrapper; no member of this class shown here reads it.
        /// </summary>
        private AxAudioVisualizationEx2 parent;
    }
}
