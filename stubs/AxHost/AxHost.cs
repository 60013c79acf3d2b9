// Stands in for System.Windows.Forms.AxHost, the ActiveX control host, where there is no COM.
// At EndInit it creates the control the way COM's registry would: the class whose [Guid] is the
// CLSID, found in the assemblies of the program's folder. A ConnectionPointCookie hands the sink
// to the control's Advise(object) method; the control calls its sinks when its events happen.
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;

namespace System.Windows.Forms
{
	public abstract class AxHost : Control, ISupportInitialize
	{
		private readonly Guid clsid;
		private object instance;
		private State ocxState;

		protected AxHost(string clsid)
		{
			this.clsid = new Guid(clsid);
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public State OcxState
		{
			get { return ocxState; }
			set { ocxState = value; }
		}

		public void BeginInit()
		{
		}

		public void EndInit()
		{
			CreateInstance();
		}

		protected override void OnHandleCreated(EventArgs e)
		{
			base.OnHandleCreated(e);
			if (instance == null) CreateInstance();
		}

		private void CreateInstance()
		{
			if (instance != null) return;
			Type type = FindClass(clsid, GetType().Assembly);
			if (type == null) throw new COMException("Class not registered: {" + clsid + "}", unchecked((int)0x80040154));
			instance = Activator.CreateInstance(type);
			AttachInterfaces();
			CreateSink();
			Control control = instance as Control;
			if (control != null)
			{
				control.Dock = DockStyle.Fill;
				Controls.Add(control);
			}
		}

		private static Type FindClass(Guid clsid, Assembly caller)
		{
			foreach (Assembly a in AppDomain.CurrentDomain.GetAssemblies())
			{
				Type t = ClassIn(a, clsid);
				if (t != null) return t;
			}
			string[] folders = { AppDomain.CurrentDomain.BaseDirectory, Path.GetDirectoryName(caller.Location) };
			foreach (string folder in folders)
			{
				foreach (string file in Directory.GetFiles(folder))
				{
					string ext = Path.GetExtension(file).ToLowerInvariant();
					if (ext != ".dll" && ext != ".exe") continue;
					try
					{
						Type t = ClassIn(Assembly.LoadFrom(file), clsid);
						if (t != null) return t;
					}
					catch (Exception)
					{
					}
				}
			}
			return null;
		}

		private static Type ClassIn(Assembly a, Guid clsid)
		{
			if (a.IsDynamic) return null;
			Type[] types;
			try { types = a.GetTypes(); }
			catch (ReflectionTypeLoadException e) { types = e.Types; }
			foreach (Type t in types)
			{
				if (t == null || !t.IsClass || t.IsAbstract || t.IsImport) continue;
				object[] g = t.GetCustomAttributes(typeof(GuidAttribute), false);
				if (g.Length == 1 && new Guid(((GuidAttribute)g[0]).Value) == clsid) return t;
			}
			return null;
		}

		public object GetOcx()
		{
			return instance;
		}

		protected virtual void AttachInterfaces()
		{
		}

		protected virtual void CreateSink()
		{
		}

		protected virtual void DetachSink()
		{
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && instance != null)
			{
				DetachSink();
				instance = null;
			}
			base.Dispose(disposing);
		}

		protected static Color GetColorFromOleColor(uint color)
		{
			return ColorTranslator.FromOle((int)color);
		}

		protected static uint GetOleColorFromColor(Color color)
		{
			return (uint)ColorTranslator.ToOle(color);
		}

		[AttributeUsage(AttributeTargets.Class, Inherited = false)]
		public sealed class ClsidAttribute : Attribute
		{
			private readonly string val;

			public ClsidAttribute(string clsid)
			{
				val = clsid;
			}

			public string Value
			{
				get { return val; }
			}
		}

		[Serializable]
		public class State
		{
		}

		public enum ActiveXInvokeKind
		{
			MethodInvoke,
			PropertyGet,
			PropertySet
		}

		public class InvalidActiveXStateException : Exception
		{
			private readonly string name;
			private readonly ActiveXInvokeKind kind;

			public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
			{
				this.name = name;
				this.kind = kind;
			}

			public InvalidActiveXStateException()
			{
			}

			public override string Message
			{
				get { return name == null ? base.Message : kind + " of " + name + ": the ActiveX control is not created"; }
			}
		}

		/// <summary>
		/// Connects a sink to a source: the source's Advise(object) keeps the sink and calls it
		/// when its events happen; Disconnect calls Unadvise(object).
		/// </summary>
		public class ConnectionPointCookie
		{
			private object source;
			private readonly object sink;

			public ConnectionPointCookie(object source, object sink, Type eventInterface)
			{
				if (!eventInterface.IsInstanceOfType(sink)) throw new InvalidCastException(sink.GetType() + " does not implement " + eventInterface);
				MethodInfo advise = source.GetType().GetMethod("Advise", new Type[] { typeof(object) });
				if (advise == null) throw new ArgumentException(source.GetType() + " has no connection point for " + eventInterface);
				advise.Invoke(source, new object[] { sink });
				this.source = source;
				this.sink = sink;
			}

			public void Disconnect()
			{
				if (source == null) return;
				source.GetType().GetMethod("Unadvise", new Type[] { typeof(object) }).Invoke(source, new object[] { sink });
				source = null;
			}
		}
	}
}
