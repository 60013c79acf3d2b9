/*
 * Wraps an equalizer COM control so a Windows Forms host can use it. It forwards typed property
 * gets and sets and two methods to the control's interface, and turns the control's COM callbacks
 * into .NET events. AxHost calls AttachInterfaces to fill the ocx field, then CreateSink to
 * connect the multicaster, and DetachSink to disconnect it. Every member throws
 * InvalidActiveXStateException while ocx is null, so properties can only be used once the control
 * is live. Events travel from the control to the multicaster, then to the wrapper's internal Raise
 * methods, and finally to subscribers with the wrapper as sender.
 */
using System;
using System.Runtime.InteropServices;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;


namespace AxCalvoLio
{
	/// <summary>
	/// Event data for MouseDownEvent: it carries the band number the control reported, stored as a
	/// public field with no range check.
	/// </summary>
	public class _INCTEqualizer2Events_MouseDownEvent 
	{
		public int band;
		public _INCTEqualizer2Events_MouseDownEvent(int band)
		{
			this.band = band;
		}
	}
	/// <summary>
	/// Event data for ValueChange: it holds the band number exactly as the control passed it to the
	/// callback.
	/// </summary>
	public class _INCTEqualizer2Events_ValueChangeEvent 
	{
		public int band;
		public _INCTEqualizer2Events_ValueChangeEvent(int band)
		{
			this.band = band;
		}
	}
	
	/// <summary>
	/// ClassInterfaceType.None means COM sees only the implemented events interface, so the control
	/// can call MouseDown, MouseUp and ValueChange on this sink through its connection point.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxNCTEqualizer2EventMulticaster : CalvoLio._INCTEqualizer2Events
	{
		/// <summary>
		/// Set once in the constructor. Each callback reports through it and names this wrapper as
		/// the sender, never the sink itself.
		/// </summary>
		private AxNCTEqualizer2 parent;
	
		public AxNCTEqualizer2EventMulticaster(AxNCTEqualizer2 parent) 
		{
			this.parent = parent;
		}
	
		/// <summary>
		/// The control reports which band was pressed, and the number is passed on unchanged. The
		/// wrapper checks no range for it.
		/// </summary>
		public virtual void MouseDown(int band)
		{
			_INCTEqualizer2Events_MouseDownEvent e = new _INCTEqualizer2Events_MouseDownEvent(band);
			parent.RaiseOnMouseDownEvent(parent, e);		
		}

		/// <summary>
		/// The control sends no band on release, so a plain EventArgs is raised.
		/// </summary>
		public virtual void MouseUp()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnMouseUpEvent(parent, e);		
		}

		/// <summary>
		/// Called when a band's value changes; only the band number arrives, and handlers must read
		/// the BandN property to get the new value.
		/// </summary>
		public virtual void ValueChange(int band)
		{
			_INCTEqualizer2Events_ValueChangeEvent e = new _INCTEqualizer2Events_ValueChangeEvent(band);
			parent.RaiseOnValueChange(parent, e);		
		}
	}

	/// <summary>
	/// A designer double-click creates a handler for MouseDownEvent. The CLSID given here matches
	/// the string passed to the base constructor, which AxHost uses to create the control.
	/// </summary>
	[DefaultEvent("MouseDownEvent")]
	[AxHost.ClsidAttribute("{69a825bf-36ad-4a29-85d6-b18eed0e5bc5}")]
	[DesignTimeVisible(true)]
	public class AxNCTEqualizer2 : System.Windows.Forms.AxHost
	{
		/// <summary>
		/// The live control interface. It stays null until AttachInterfaces succeeds, and it stays
		/// null if the cast there fails; every member below checks it.
		/// </summary>
		private CalvoLio.INCTEqualizer2 ocx = null;
		/// <summary>
		/// Receives the control's callbacks; created in CreateSink.
		/// </summary>
		private AxNCTEqualizer2EventMulticaster eventMulticaster = null;
		/// <summary>
		/// Holds the connection-point link between the control and eventMulticaster; DetachSink
		/// disconnects it.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie = null;
		

		/// <summary>
		/// Only records the CLSID. AxHost creates the COM instance later, so ocx is still null when
		/// the constructor returns.
		/// </summary>
		public AxNCTEqualizer2() : 
				base("69a825bf-36ad-4a29-85d6-b18eed0e5bc5")
		{

		}
	
		/// <summary>
		/// Every property below follows one pattern: a DispId matching the control's dispatch
		/// member, Hidden serialization so the designer writes no code line for it, and a null
		/// check that throws InvalidActiveXStateException naming the property and whether a get or
		/// a set failed.
		/// </summary>
		[DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual CalvoLio.BorderEnum BorderStyle
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.BorderStyle;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.BorderStyle  = value;
			}
		}

		[DispId(13)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool HorizontalInscriptions
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("HorizontalInscriptions", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.HorizontalInscriptions;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("HorizontalInscriptions", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.HorizontalInscriptions  = value;
			}
		}

		[DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ScaleYVisible
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ScaleYVisible", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.ScaleYVisible;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ScaleYVisible", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.ScaleYVisible  = value;
			}
		}

		/// <summary>
		/// Max and Min are 16-bit values handed straight to the control. The wrapper does not check
		/// that Min is at most Max.
		/// </summary>
		[DispId(15)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short Max
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Max", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Max;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Max", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Max  = value;
			}
		}

		[DispId(16)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short Min
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Min", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Min;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Min", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Min  = value;
			}
		}

		/// <summary>
		/// Band1 through Band12 each map to one float slider on the control with consecutive
		/// DispIds 17 to 28. The wrapper does not clamp values to Min or Max.
		/// </summary>
		[DispId(17)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band1
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band1", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band1;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band1", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band1  = value;
			}
		}

		[DispId(18)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band2
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band2", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band2;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band2", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band2  = value;
			}
		}

		[DispId(19)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band3
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band3", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band3;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band3", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band3  = value;
			}
		}

		[DispId(20)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band4
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band4", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band4;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band4", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band4  = value;
			}
		}

		[DispId(21)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band5
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band5", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band5;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band5", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band5  = value;
			}
		}

		[DispId(22)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band6
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band6", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band6;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band6", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band6  = value;
			}
		}

		[DispId(23)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band7
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band7", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band7;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band7", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band7  = value;
			}
		}

		[DispId(24)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band8
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band8", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band8;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band8", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band8  = value;
			}
		}

		[DispId(25)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band9
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band9", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band9;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band9", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band9  = value;
			}
		}

		[DispId(26)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band10
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band10", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band10;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band10", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band10  = value;
			}
		}

		[DispId(27)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band11
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band11", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band11;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band11", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band11  = value;
			}
		}

		[DispId(28)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float Band12
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band12", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Band12;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Band12", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Band12  = value;
			}
		}

		[DispId(29)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual CalvoLio.EqualizerSliderEnum SliderType
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SliderType", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.SliderType;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SliderType", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.SliderType  = value;
			}
		}

		/// <summary>
		/// Each colour property converts between System.Drawing.Color and the OLE colour value,
		/// laid out as 0x00BBGGRR. For example, Color.FromArgb(255, 0, 0) is sent as 0x000000FF,
		/// and reading back 0x000000FF gives red again.
		/// </summary>
		[DispId(30)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color InscriptionsColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("InscriptionsColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return AxHost.GetColorFromOleColor(ocx.InscriptionsColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("InscriptionsColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.InscriptionsColor  = AxHost.GetOleColorFromColor(value);
			}
		}

		[DispId(31)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color BorderColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return AxHost.GetColorFromOleColor(ocx.BorderColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.BorderColor  = AxHost.GetOleColorFromColor(value);
			}
		}

		[DispId(32)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color TickColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TickColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return AxHost.GetColorFromOleColor(ocx.TickColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TickColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.TickColor  = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Renamed with a Ctl prefix because AxHost already has an Enabled property. This one
		/// reaches the control's own Enabled and leaves the host window's state alone.
		/// </summary>
		[DispId(33)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CtlEnabled
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Enabled;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Enabled  = value;
			}
		}

		/// <summary>
		/// The Ctl prefix keeps this separate from the inherited BackColor, so this value goes to
		/// the control's own BackColor after OLE colour conversion.
		/// </summary>
		[DispId(34)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color CtlBackColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return AxHost.GetColorFromOleColor(ocx.BackColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.BackColor  = AxHost.GetOleColorFromColor(value);
			}
		}

		[DispId(35)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color SliderColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SliderColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return AxHost.GetColorFromOleColor(ocx.SliderColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SliderColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.SliderColor  = AxHost.GetOleColorFromColor(value);
			}
		}

		[DispId(36)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[System.Runtime.InteropServices.ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color Slider2BackColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Slider2BackColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return AxHost.GetColorFromOleColor(ocx.Slider2BackColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Slider2BackColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Slider2BackColor  = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// A 16-bit value passed to the control as is; the wrapper places no lower bound on it.
		/// </summary>
		[DispId(38)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short TicksFrequency
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TicksFrequency", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.TicksFrequency;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TicksFrequency", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.TicksFrequency  = value;
			}
		}

		[DispId(39)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ShowTicks
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowTicks", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.ShowTicks;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowTicks", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.ShowTicks  = value;
			}
		}

		/// <summary>
		/// These three events fire only after CreateSink has connected the multicaster. If that
		/// connection failed, they never fire.
		/// </summary>
		public event _INCTEqualizer2Events_MouseDownEventHandler MouseDownEvent;
		public event EventHandler MouseUpEvent;
		public event _INCTEqualizer2Events_ValueChangeEventHandler ValueChange;
		/// <summary>
		/// Forwards a parameterless call to the control's _OnTimer and throws
		/// InvalidActiveXStateException as a method invoke while ocx is null.
		/// </summary>
		public virtual void _OnTimer()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("_OnTimer", AxHost.ActiveXInvokeKind.MethodInvoke);
			}

			ocx._OnTimer();
		}

		/// <summary>
		/// Passes both strings to the control unchanged; the wrapper returns nothing and adds no
		/// checks of its own.
		/// </summary>
		public virtual void Register(string bstrUser, string bstrPassword)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Register", AxHost.ActiveXInvokeKind.MethodInvoke);
			}

			ocx.Register(bstrUser, bstrPassword);
		}

		/// <summary>
		/// Needs ocx from AttachInterfaces, since the cookie attaches the sink to that object. Any
		/// exception is caught and dropped, which leaves cookie null and events silent.
		/// </summary>
		protected override void CreateSink() 
		{ 
		   try 
		   {
			   eventMulticaster = new AxNCTEqualizer2EventMulticaster(this);
			   // The cookie subscribes eventMulticaster to the control's connection point for the
			   // events interface given by typeof.
			   cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(CalvoLio._INCTEqualizer2Events));
		   } 
		   catch (Exception) 
		   {
		   }
		}
		/// <summary>
		/// Disconnect detaches the sink from the control. If CreateSink never set cookie, the call
		/// throws and the catch absorbs it.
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
		/// Casts the hosted object to the control's interface. If the cast throws, ocx stays null
		/// and later member calls raise InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces() 
		{
			try
			{
				ocx = (CalvoLio.INCTEqualizer2) this.GetOcx();
			}
			catch (Exception)
			{
			}
		}
	
		/// <summary>
		/// Invokes subscribers only when at least one is attached; with none, the callback from the
		/// control is dropped. The three Raise methods are internal, so only the multicaster in
		/// this assembly can fire them.
		/// </summary>
		internal void RaiseOnMouseDownEvent(object sender, _INCTEqualizer2Events_MouseDownEvent e)
		{
			if (MouseDownEvent != null) 
				MouseDownEvent(sender, e);
		}
		internal void RaiseOnMouseUpEvent(object sender, EventArgs e)
		{
			if (MouseUpEvent != null) 
				MouseUpEvent(sender, e);
		}
		internal void RaiseOnValueChange(object sender, _INCTEqualizer2Events_ValueChangeEvent e)
		{
			if (ValueChange != null) 
				ValueChange(sender, e);
		}
	}
}
