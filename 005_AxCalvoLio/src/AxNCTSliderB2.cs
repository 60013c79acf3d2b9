using System;
using System.Runtime.InteropServices;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;


namespace AxCalvoLio
{
	/// <summary>
	/// Event data for a change of the slider's position. It holds the new value the control
	/// reported.
	/// </summary>
	public class _INCTSliderB2Events_ValueChangeEvent 
	{
		public int value;
		public _INCTSliderB2Events_ValueChangeEvent(int value)
		{
			this.value = value;
		}
	}
	public class _INCTSliderA2Events_ValueChangeEvent 
	{
		public int value;
		public _INCTSliderA2Events_ValueChangeEvent(int value)
		{
			this.value = value;
		}
	}
	public class _INCTFlatSlider2Events_ValueChangeEvent 
	{
		public int value;
		public _INCTFlatSlider2Events_ValueChangeEvent(int value)
		{
			this.value = value;
		}
	}
	
	/// <summary>
	/// Receives the slider's event callbacks and forwards each one to the owning wrapper.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxNCTSliderB2EventMulticaster : CalvoLio._INCTSliderB2Events
	{
		private AxNCTSliderB2 parent;
	
		public AxNCTSliderB2EventMulticaster(AxNCTSliderB2 parent) 
		{
			this.parent = parent;
		}
	
		public virtual void ValueChange(int value)
		{
			_INCTSliderB2Events_ValueChangeEvent e = new _INCTSliderB2Events_ValueChangeEvent(value);
			parent.RaiseOnValueChange(parent, e);		
		}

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
	}

	[DefaultEvent("ValueChange")]
	[AxHost.ClsidAttribute("{8340fff3-cb8c-46f8-b990-ef96621fdd55}")]
	[DesignTimeVisible(true)]
	public class AxNCTSliderB2 : System.Windows.Forms.AxHost
	{
		private CalvoLio.INCTSliderB2 ocx = null;
		private AxNCTSliderB2EventMulticaster eventMulticaster = null;
		private AxHost.ConnectionPointCookie cookie = null;
		

		public AxNCTSliderB2() : 
				base("8340fff3-cb8c-46f8-b990-ef96621fdd55")
		{

		}
		[DispId(10)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Value
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.Value;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.Value  = value;
			}
		}
		[DispId(11)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Min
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
		[DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Max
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
		[DispId(13)]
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
		[DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("System.UInt32")]
		public virtual Color StripColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("StripColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return GetColorFromOleColor(ocx.StripColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("StripColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.StripColor  = GetOleColorFromColor(value);
			}
		}
		[DispId(15)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("System.UInt32")]
		public virtual Color CtlBackColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return GetColorFromOleColor(ocx.BackColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertySet);
				}

				ocx.BackColor  = GetOleColorFromColor(value);
			}
		}
		public event _INCTSliderB2Events_ValueChangeEventHandler ValueChange;
		public event EventHandler MouseUpEvent;
		public event EventHandler MouseDownEvent;

		public virtual void _OnTimer()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("_OnTimer", AxHost.ActiveXInvokeKind.MethodInvoke);
			}

			ocx._OnTimer();
		}

		public virtual void Register(string bstrUser, string bstrPassword)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Register", AxHost.ActiveXInvokeKind.MethodInvoke);
			}

			ocx.Register(bstrUser, bstrPassword);
		}

		protected override void CreateSink() 
		{ 
		   try 
		   {
			   eventMulticaster = new AxNCTSliderB2EventMulticaster(this);
			   cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(CalvoLio._INCTSliderB2Events));
		   } 
		   catch (Exception) 
		   {
		   }
		}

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

		protected override void AttachInterfaces() 
		{
			try
			{
				ocx = (CalvoLio.INCTSliderB2) this.GetOcx();
			}
			catch (Exception)
			{
			}
		}
	
		internal void RaiseOnValueChange(object sender, _INCTSliderB2Events_ValueChangeEvent e)
		{
			if (ValueChange != null) 
				ValueChange(sender, e);
		}
		internal void RaiseOnMouseUpEvent(object sender, EventArgs e)
		{
			if (MouseUpEvent != null) 
				MouseUpEvent(sender, e);
		}
		internal void RaiseOnMouseDownEvent(object sender, EventArgs e)
		{
			if (MouseDownEvent != null) 
				MouseDownEvent(sender, e);
		}
	}
}
