/*
 * Wraps two ActiveX volume-button controls, each identified by a CLSID, as Windows Forms controls
 * by deriving from AxHost. Each wrapper forwards its properties and methods to the COM interface
 * stored in ocx, and throws InvalidActiveXStateException while ocx is still null. AttachInterfaces
 * fills ocx from GetOcx. CreateSink connects a multicaster object to the control's event
 * connection point; DetachSink disconnects it. The multicaster turns each COM callback into an
 * event-args object and calls the wrapper's internal Raise method, which fires the matching .NET
 * event, so events flow COM control → multicaster → wrapper → subscribers.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Security.Permissions;

namespace AxCalvoLio
{
	/// <summary>
	/// The Clsid attribute and the constructor's base argument name the same COM class, so AxHost
	/// creates that control. DefaultEvent makes MouseClickEvent the handler the designer generates
	/// on double-click.
	/// </summary>
	[DesignTimeVisibleAttribute(true), DefaultEvent("MouseClickEvent"), AxHost.ClsidAttribute("{D0B41888-6FF4-4FF6-A751-FECDD9B09B4B}")]
	public class AxVELRETORVolumeButtonA2 : AxHost
	{
		/// <summary>
		/// Stays null until AxHost calls AttachInterfaces after creating the control, and also
		/// stays null if that cast fails. Every property and method below checks it first.
		/// </summary>
		private CalvoLio.INCTVolumeButtonA2 ocx = null;

		/// <summary>
		/// Both are set in CreateSink. The cookie is the only handle DetachSink has for ending the
		/// event connection.
		/// </summary>
		private AxVELRETORVolumeButtonA2EventMulticaster eventMulticaster = null;
		private AxHost.ConnectionPointCookie cookie = null;

		/// <summary>
		/// Passes the CLSID as a bare string without braces, which AxHost parses to create the
		/// ActiveX instance.
		/// </summary>
		public AxVELRETORVolumeButtonA2() : base("D0B41888-6FF4-4FF6-A751-FECDD9B09B4B") 
		{
		}

		/// <summary>
		/// DispId 10 ties this property to the COM dispatch member. Hidden keeps the designer from
		/// writing the value into generated code, because the value lives inside the ActiveX
		/// control's own state.
		/// </summary>
		[DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual CalvoLio.IndColorEnum IndColor
		{
			get
			{
				// Reading before the control is created, for example in a form constructor before
				// the handle exists, reaches this throw rather than a null dereference.
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("IndColor",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IndColor;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("IndColor",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IndColor = value;
			}
		}

		[DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Max
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Max",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Max;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Max",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Max = value;
			}
		}

		[DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Min
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Min",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Min;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Min",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Min = value;
			}
		}

		[DispId(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Value
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Value",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Value;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Value",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Value = value;
			}
		}

		[DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double Speed
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Speed",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Speed;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Speed",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Speed = value;
			}
		}

		[DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double StartPos
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("StartPos",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.StartPos;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("StartPos",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.StartPos = value;
			}
		}

		[DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual CalvoLio.MousePtrEnum MousePointer
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("MousePointer",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.MousePointer;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("MousePointer",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.MousePointer = value;
			}
		}

		/// <summary>
		/// Control already has an Enabled property, so the ActiveX control's own enabled flag is
		/// exposed under this separate name. It reads and writes ocx.Enabled and leaves the host
		/// window's Enabled untouched.
		/// </summary>
		[DispId(17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CtlEnabled
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("CtlEnabled",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Enabled;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("CtlEnabled",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Enabled = value;
			}
		}

		/// <summary>
		/// COM stores the colour as an OLE_COLOR unsigned integer, hence the ComAliasName. The
		/// AxHost helpers convert between the two forms. OLE colours keep red in the low byte, so
		/// 0x000000FF reads back as pure red.
		/// </summary>
		[DispId(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color Color
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Color",AxHost.ActiveXInvokeKind.PropertyGet);
				// Converts on every read, so comparing the result with a named Color can fail even
				// when the RGB values match.
				return GetColorFromOleColor(ocx.Color);
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Color",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Color = GetOleColorFromColor(value);
			}
		}

		[DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Flat
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Flat",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Flat;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Flat",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Flat = value;
			}
		}

		[DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool BorderVisible
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("BorderVisible",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.BorderVisible;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("BorderVisible",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.BorderVisible = value;
			}
		}


		/// <summary>
		/// Only RaiseOnMouseClickEvent fires this event, and it is reached only through the
		/// multicaster when COM calls MouseClick.
		/// </summary>
		public event _INCTVolumeButtonA2Events_MouseClickEventHandler MouseClickEvent;

		public event _INCTVolumeButtonA2Events_MouseDownEventHandler MouseDownEvent;

		/// <summary>
		/// MouseUp carries no data from COM, so the plain EventHandler signature is used.
		/// </summary>
		public event System.EventHandler MouseUpEvent;

		public event _INCTVolumeButtonA2Events_ValueChangeEventHandler ValueChange;

	
	
		/// <summary>
		/// Forwards straight to the COM method of the same name. No timing logic runs on the .NET
		/// side.
		/// </summary>
		public virtual  void _OnTimer()
		{
			if (ocx == null) throw new AxHost.InvalidActiveXStateException("_OnTimer",AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx._OnTimer();
		}
	
		/// <summary>
		/// Both strings are passed to the COM method unchanged. Whatever the control does with them
		/// happens inside ocx.
		/// </summary>
		public virtual  void Register(string bstrUser, string bstrPassword)
		{
			if (ocx == null) throw new AxHost.InvalidActiveXStateException("Register",AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.Register(bstrUser, bstrPassword);
		}
	

		/// <summary>
		/// AxHost calls this once the ActiveX control exists. Any exception, including one from a
		/// null ocx, is swallowed, so the control still works but raises no events, and cookie
		/// stays null.
		/// </summary>
		protected override void CreateSink()
		{
			try 
			{
				eventMulticaster = new AxVELRETORVolumeButtonA2EventMulticaster(this);
				// Registers the multicaster as a sink for the _INCTVolumeButtonA2Events interface.
				// From here on, COM callbacks arrive on the multicaster's methods.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(CalvoLio._INCTVolumeButtonA2Events));
			}
			catch (Exception) 
			{
			}

		}

		/// <summary>
		/// If CreateSink never produced a cookie, the call below throws and the catch absorbs it,
		/// so teardown continues either way.
		/// </summary>
		protected override void DetachSink()
		{
			try 
			{
				cookie.Disconnect();
			}
			catch (Exception) 
			{
			}
		}

		/// <summary>
		/// A failed cast or GetOcx failure is swallowed. Every member then throws
		/// InvalidActiveXStateException instead of this method failing.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try 
			{
				ocx = (CalvoLio.INCTVolumeButtonA2) GetOcx();
			}
			catch (Exception) 
			{
			}
		}

		/// <summary>
		/// The null check skips the call when no handler is subscribed. The sender is always the
		/// wrapper, because the multicaster passes its parent.
		/// </summary>
		internal void RaiseOnMouseClickEvent(object sender, _INCTVolumeButtonA2Events_MouseClickEvent e)
		{
			if (MouseClickEvent != null) MouseClickEvent(sender, e);
		}

		internal void RaiseOnMouseDownEvent(object sender, _INCTVolumeButtonA2Events_MouseDownEvent e)
		{
			if (MouseDownEvent != null) MouseDownEvent(sender, e);
		}

		internal void RaiseOnMouseUpEvent(object sender, EventArgs e)
		{
			if (MouseUpEvent != null) MouseUpEvent(sender, e);
		}

		internal void RaiseOnValueChange(object sender, _INCTVolumeButtonA2Events_ValueChangeEvent e)
		{
			if (ValueChange != null) ValueChange(sender, e);
		}
	}

	/// <summary>
	/// Holds the flag COM supplies with MouseClick in a public field that handlers read directly.
	/// </summary>
	public class _INCTVolumeButtonA2Events_MouseClickEvent
	{
		public bool inButton;

		public _INCTVolumeButtonA2Events_MouseClickEvent(bool inButton)
		{
			this.inButton = inButton;
		}
	}

	/// <summary>
	/// Same shape as the click args, filled from the MouseDown callback's flag.
	/// </summary>
	public class _INCTVolumeButtonA2Events_MouseDownEvent
	{
		public bool inButton;

		public _INCTVolumeButtonA2Events_MouseDownEvent(bool inButton)
		{
			this.inButton = inButton;
		}
	}

	/// <summary>
	/// Carries the integer COM reports with ValueChange. It is the callback's argument, not a fresh
	/// read of the Value property.
	/// </summary>
	public class _INCTVolumeButtonA2Events_ValueChangeEvent
	{
		public int value;

		public _INCTVolumeButtonA2Events_ValueChangeEvent(int value)
		{
			this.value = value;
		}
	}
	/// <summary>
	/// ClassInterface None makes COM see only the implemented event interface, which the connection
	/// point requires of a sink.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxVELRETORVolumeButtonA2EventMulticaster : CalvoLio._INCTVolumeButtonA2Events 
	{
		
		/// <summary>
		/// Back-reference used to reach the internal Raise methods. It is set once in the
		/// constructor.
		/// </summary>
		private AxVELRETORVolumeButtonA2 parent;

		public AxVELRETORVolumeButtonA2EventMulticaster(AxVELRETORVolumeButtonA2 parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Called by COM through the connection point. Each call allocates a new args object, so
		/// handlers never share state between clicks.
		/// </summary>
		public virtual void MouseClick(bool inButton)
		{
			_INCTVolumeButtonA2Events_MouseClickEvent e = new _INCTVolumeButtonA2Events_MouseClickEvent(inButton);
			parent.RaiseOnMouseClickEvent(parent, e);
		}
	
		public virtual void MouseDown(bool inButton)
		{
			_INCTVolumeButtonA2Events_MouseDownEvent e = new _INCTVolumeButtonA2Events_MouseDownEvent(inButton);
			parent.RaiseOnMouseDownEvent(parent, e);
		}
	
		/// <summary>
		/// The COM event has no parameters, so a new plain EventArgs is sent.
		/// </summary>
		public virtual void MouseUp()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnMouseUpEvent(parent, e);
		}
	
		/// <summary>
		/// Wraps the reported value and forwards it, so a handler of ValueChange sees e.value equal
		/// to the COM argument.
		/// </summary>
		public virtual void ValueChange(int value)
		{
			_INCTVolumeButtonA2Events_ValueChangeEvent e = new _INCTVolumeButtonA2Events_ValueChangeEvent(value);
			parent.RaiseOnValueChange(parent, e);
		}
	
	}
	/// <summary>
	/// Same wrapper pattern for a second control class. Here DefaultEvent is MouseUpEvent, and the
	/// DispIds map to a different property order.
	/// </summary>
	[DesignTimeVisibleAttribute(true), AxHost.ClsidAttribute("{F224A306-C7DD-46F1-871E-B98950DE3334}"), DefaultEvent("MouseUpEvent")]
	public class AxVELRETORVolumeButtonB2 : AxHost
	{
		/// <summary>
		/// As in the first wrapper, this is null until AttachInterfaces succeeds, and each member
		/// checks it.
		/// </summary>
		private CalvoLio.INCTVolumeButtonB2 ocx = null;

		private AxVELRETORVolumeButtonB2EventMulticaster eventMulticaster = null;
		private AxHost.ConnectionPointCookie cookie = null;

		public AxVELRETORVolumeButtonB2() : base("F224A306-C7DD-46F1-871E-B98950DE3334") 
		{
		}

		/// <summary>
		/// Here DispId 10 is Value, while the other wrapper uses 13 for Value. The numbers must
		/// match this control's own interface.
		/// </summary>
		[DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Value
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Value",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Value;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Value",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Value = value;
			}
		}

		[DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Max
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Max",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Max;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Max",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Max = value;
			}
		}

		[DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Min
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Min",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Min;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Min",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Min = value;
			}
		}

		[DispId(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double Speed
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Speed",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Speed;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Speed",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Speed = value;
			}
		}

		/// <summary>
		/// Takes the COM enum type directly, so only values defined by CalvoLio.VBStyleEnum
		/// round-trip without a cast.
		/// </summary>
		[DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual CalvoLio.VBStyleEnum Style
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Style",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Style;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Style",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Style = value;
			}
		}

		[DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual CalvoLio.MousePtrEnum MousePointer
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("MousePointer",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.MousePointer;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("MousePointer",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.MousePointer = value;
			}
		}

		[DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CtlEnabled
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("CtlEnabled",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Enabled;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("CtlEnabled",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Enabled = value;
			}
		}

		[DispId(17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Flat
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Flat",AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Flat;
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("Flat",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Flat = value;
			}
		}

		/// <summary>
		/// The three colour properties below convert between OLE_COLOR and Color on each access,
		/// using the same AxHost helpers as the first wrapper.
		/// </summary>
		[DispId(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color FaceColor
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("FaceColor",AxHost.ActiveXInvokeKind.PropertyGet);
				return GetColorFromOleColor(ocx.FaceColor);
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("FaceColor",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FaceColor = GetOleColorFromColor(value);
			}
		}

		[DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color HighlidhtColor
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("HighlidhtColor",AxHost.ActiveXInvokeKind.PropertyGet);
				return GetColorFromOleColor(ocx.HighlidhtColor);
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("HighlidhtColor",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.HighlidhtColor = GetOleColorFromColor(value);
			}
		}

		[DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color ShadowColor
		{
			get
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("ShadowColor",AxHost.ActiveXInvokeKind.PropertyGet);
				return GetColorFromOleColor(ocx.ShadowColor);
			}
			set
			{
				if (ocx == null) throw new AxHost.InvalidActiveXStateException("ShadowColor",AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ShadowColor = GetOleColorFromColor(value);
			}
		}


		/// <summary>
		/// Both mouse events of this control carry no data, so they use EventHandler rather than
		/// custom args.
		/// </summary>
		public event System.EventHandler MouseUpEvent;

		public event System.EventHandler MouseDownEvent;

		public event _INCTVolumeButtonB2Events_ValueChangeEventHandler ValueChange;

	
	
		public virtual  void _OnTimer()
		{
			if (ocx == null) throw new AxHost.InvalidActiveXStateException("_OnTimer",AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx._OnTimer();
		}
	
		public virtual  void Register(string bstrUser, string bstrPassword)
		{
			if (ocx == null) throw new AxHost.InvalidActiveXStateException("Register",AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.Register(bstrUser, bstrPassword);
		}
	

		/// <summary>
		/// Connects to _INCTVolumeButtonB2Events. As in the first wrapper, a failure is swallowed
		/// and leaves events silent.
		/// </summary>
		protected override void CreateSink()
		{
			try 
			{
				eventMulticaster = new AxVELRETORVolumeButtonB2EventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(CalvoLio._INCTVolumeButtonB2Events));
			}
			catch (Exception) 
			{
			}

		}

		/// <summary>
		/// Disconnects the sink. A null cookie from a failed CreateSink throws, and the catch
		/// absorbs it.
		/// </summary>
		protected override void DetachSink()
		{
			try 
			{
				cookie.Disconnect();
			}
			catch (Exception) 
			{
			}
		}

		/// <summary>
		/// A failed cast leaves ocx null, so members throw InvalidActiveXStateException instead.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try 
			{
				ocx = (CalvoLio.INCTVolumeButtonB2) GetOcx();
			}
			catch (Exception) 
			{
			}
		}

		/// <summary>
		/// Each Raise method fires only when a handler is attached and passes the wrapper as
		/// sender.
		/// </summary>
		internal void RaiseOnMouseUpEvent(object sender, EventArgs e)
		{
			if (MouseUpEvent != null) MouseUpEvent(sender, e);
		}

		internal void RaiseOnMouseDownEvent(object sender, EventArgs e)
		{
			if (MouseDownEvent != null) MouseDownEvent(sender, e);
		}

		internal void RaiseOnValueChange(object sender, _INCTVolumeButtonB2Events_ValueChangeEvent e)
		{
			if (ValueChange != null) ValueChange(sender, e);
		}
	}

	/// <summary>
	/// Carries the integer from this control's ValueChange callback.
	/// </summary>
	public class _INCTVolumeButtonB2Events_ValueChangeEvent
	{
		public int value;

		public _INCTVolumeButtonB2Events_ValueChangeEvent(int value)
		{
			this.value = value;
		}
	}
	/// <summary>
	/// The sink for the second control. COM calls its methods, and each one forwards to the
	/// matching Raise method on the parent wrapper.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxVELRETORVolumeButtonB2EventMulticaster : CalvoLio._INCTVolumeButtonB2Events 
	{
		
		private AxVELRETORVolumeButtonB2 parent;

		public AxVELRETORVolumeButtonB2EventMulticaster(AxVELRETORVolumeButtonB2 parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Parameterless COM callbacks become plain EventArgs, the same for MouseUp and MouseDown.
		/// </summary>
		public virtual void MouseUp()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnMouseUpEvent(parent, e);
		}
	
		public virtual void MouseDown()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnMouseDownEvent(parent, e);
		}
	
		/// <summary>
		/// Forwards the COM-reported value unchanged inside a new args object.
		/// </summary>
		public virtual void ValueChange(int value)
		{
			_INCTVolumeButtonB2Events_ValueChangeEvent e = new _INCTVolumeButtonB2Events_ValueChangeEvent(value);
			parent.RaiseOnValueChange(parent, e);
		}
	
	}
	/// <summary>
	/// Handler delegates all follow the (sender, args) pattern, with a typed args class per event.
	/// The wrappers' events are declared with these types.
	/// </summary>
	public delegate void _INCTEqualizer2Events_MouseDownEventHandler(object sender, _INCTEqualizer2Events_MouseDownEvent e);

	public delegate void _INCTEqualizer2Events_ValueChangeEventHandler(object sender, _INCTEqualizer2Events_ValueChangeEvent e);

	public delegate void _INCTFlatSlider2Events_ValueChangeEventHandler(object sender, _INCTFlatSlider2Events_ValueChangeEvent e);

	public delegate void _INCTPlayButton2Events_MouseClickEventHandler(object sender, _INCTPlayButton2Events_MouseClickEvent e);

	public delegate void _INCTPlayButton2Events_MouseDownEventHandler(object sender, _INCTPlayButton2Events_MouseDownEvent e);

	public delegate void _INCTPlayButtonB2Events_ChangeVolumeEventHandler(object sender, _INCTPlayButtonB2Events_ChangeVolumeEvent e);

	public delegate void _INCTPlayButtonB2Events_MouseClickEventHandler(object sender, _INCTPlayButtonB2Events_MouseClickEvent e);

	public delegate void _INCTPlayButtonB2Events_MouseDownEventHandler(object sender, _INCTPlayButtonB2Events_MouseDownEvent e);

	public delegate void _INCTSliderA2Events_ValueChangeEventHandler(object sender, _INCTSliderA2Events_ValueChangeEvent e);

	public delegate void _INCTSliderB2Events_ValueChangeEventHandler(object sender, _INCTSliderB2Events_ValueChangeEvent e);

	public delegate void _INCTStepButton2Events_MouseClickEventHandler(object sender, _INCTStepButton2Events_MouseClickEvent e);

	public delegate void _INCTStepButton2Events_MouseDownEventHandler(object sender, _INCTStepButton2Events_MouseDownEvent e);

	public delegate void _INCTStepButton2Events_ValueChangeEventHandler(object sender, _INCTStepButton2Events_ValueChangeEvent e);

	/// <summary>
	/// These three delegates back the first wrapper's click, down and value-change events.
	/// </summary>
	public delegate void _INCTVolumeButtonA2Events_MouseClickEventHandler(object sender, _INCTVolumeButtonA2Events_MouseClickEvent e);

	public delegate void _INCTVolumeButtonA2Events_MouseDownEventHandler(object sender, _INCTVolumeButtonA2Events_MouseDownEvent e);

	public delegate void _INCTVolumeButtonA2Events_ValueChangeEventHandler(object sender, _INCTVolumeButtonA2Events_ValueChangeEvent e);

	/// <summary>
	/// Used by the second wrapper's ValueChange event.
	/// </summary>
	public delegate void _INCTVolumeButtonB2Events_ValueChangeEventHandler(object sender, _INCTVolumeButtonB2Events_ValueChangeEvent e);
}
