/*
 * Exposes a COM audio-transform component and its display component to .NET, and turns their
 * outgoing COM events into ordinary .NET events. The dual interfaces declare the calls into each
 * component, and the dispinterfaces declare the calls coming back out. The coclass and coclass
 * interfaces tie the two together, and each event interface names an event provider. When code
 * subscribes, a provider finds the connection point on the COM object, creates one sink helper per
 * handler and advises it; the component then calls the sink by DispId and the sink forwards the
 * call to its one stored delegate. Removing the last handler, Dispose or Finalize releases the
 * connection point, and the next subscription connects again.
 */
using System;
using System.Runtime.InteropServices;

namespace PrireTec
{
	/// <summary>
	/// Receives calls from the display component's connection point. ClassInterfaceType.None
	/// exposes only _IAudioTransformDisplay2Events to COM, so the object handed to Advise answers
	/// for the outgoing interface. Each instance carries one handler: a provider add accessor sets
	/// just one of the six delegate fields, so a COM call for any other event finds null and does
	/// nothing.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IAudioTransformDisplay2Events_SinkHelper : _IAudioTransformDisplay2Events
	{
		/// <summary>
		/// Set by the MouseMove add accessor only after Advise has returned; until then, MouseMove
		/// calls from COM are ignored.
		/// </summary>
		public _IAudioTransformDisplay2Events_MouseMoveEventHandler m_MouseMoveDelegate;

		public _IAudioTransformDisplay2Events_MouseUpEventHandler m_MouseUpDelegate;

		public _IAudioTransformDisplay2Events_MouseDownEventHandler m_MouseDownDelegate;

		public _IAudioTransformDisplay2Events_MouseClickEventHandler m_MouseClickDelegate;

		public _IAudioTransformDisplay2Events_MouseDblClickEventHandler m_MouseDblClickDelegate;

		public _IAudioTransformDisplay2Events_ResetPointEventHandler m_ResetPointDelegate;

		/// <summary>
		/// Filled by IConnectionPoint.Advise through its out argument and passed back to Unadvise,
		/// so that exactly this sink's connection is dropped; 0 until the sink is advised.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// Called by the COM source with the event's coordinates. The null check drops the call
		/// when this sink was made for another event, or when the event fires between Advise and
		/// the delegate assignment.
		/// </summary>
		public void MouseMove(int X, int Y)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(X, Y);
			}
		}

		/// <summary>
		/// Same forwarding as MouseMove, for the MouseUp field.
		/// </summary>
		public void MouseUp(int X, int Y)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(X, Y);
			}
		}

		public void MouseDown(int X, int Y)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(X, Y);
			}
		}

		public void MouseClick(int X, int Y)
		{
			if (m_MouseClickDelegate != null)
			{
				m_MouseClickDelegate(X, Y);
			}
		}

		/// <summary>
		/// Forwards with no arguments, matching the member with DispId 5 of the event interface.
		/// </summary>
		public void MouseDblClick()
		{
			if (m_MouseDblClickDelegate != null)
			{
				m_MouseDblClickDelegate();
			}
		}

		/// <summary>
		/// Passes TickIndex through unchanged; the sink does not check its range.
		/// </summary>
		public void ResetPoint(int TickIndex)
		{
			if (m_ResetPointDelegate != null)
			{
				m_ResetPointDelegate(TickIndex);
			}
		}

		/// <summary>
		/// Internal, so sinks are created only inside this assembly, by the providers. Every field
		/// starts cleared, so a new sink stays inert until it is advised and given a delegate.
		/// </summary>
		internal _IAudioTransformDisplay2Events_SinkHelper()
		{
			m_dwCookie = 0;
			m_MouseMoveDelegate = null;
			m_MouseUpDelegate = null;
			m_MouseDownDelegate = null;
			m_MouseClickDelegate = null;
			m_MouseDblClickDelegate = null;
			m_ResetPointDelegate = null;
		}
	}

	internal sealed partial class _IAudioTransformDisplay2Events_EventProvider : _IAudioTransformDisplay2Events_Event, IDisposable
	{
		/// <summary>
		/// The COM object the provider was built for, cast once in the constructor; Init asks it
		/// for the connection point each time the provider has none.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// Advised sinks in subscription order. It is null before the first subscription and after
		/// the last one is removed, and the remove accessors rely on that null to do nothing.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// Null means not connected; every add accessor checks it and runs Init first.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Looks up the connection point for the given interface ID and starts an empty sink list.
		/// If FindConnectionPoint fails, it throws out of the add accessor before any sink is
		/// created or stored.
		/// </summary>
		private void Init()
		{
			// Passed by ref to FindConnectionPoint as the interface ID to look up; the
			// Guid(byte[]) constructor needs exactly 16 bytes.
			Guid riid = new Guid(new byte[16]
			{
				182, 139, 90, 36, 73, 125, 163, 74, 147, 20,
				101, 15, 38, 115, 75, 122
			});
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out m_ConnectionPoint);
			// The list is created only here, so it exists whenever Init has set m_ConnectionPoint.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// Each handler added gets its own sink and its own advise connection. Adding the same
		/// delegate twice gives two sinks, and the handler then runs twice per event.
		/// </summary>
		public event _IAudioTransformDisplay2Events_MouseMoveEventHandler MouseMove
		{
			add
			{
				// Locks on the provider itself, so add, remove and cleanup for all six events
				// never interleave.
				System.Threading.Monitor.Enter(this);
				try
				{
					// Connects lazily: Init runs on the first subscription, and again on the first
					// one after the last removal or after cleanup.
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransformDisplay2Events_SinkHelper sinkHelper = new _IAudioTransformDisplay2Events_SinkHelper();
					// Advise comes before the delegate is stored and before the sink is listed. If
					// Advise throws, the sink is not tracked, so the list only holds sinks that
					// have a cookie.
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_MouseMoveDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			// Finds the first sink whose MouseMove delegate equals the given one, unadvises it and
			// drops it. A delegate that was never added, a null value, or a provider that has no
			// list leaves everything unchanged.
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						// count is read before any removal, so the count > 1 test below means that
						// sinks for this or other events are still listed.
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransformDisplay2Events_SinkHelper sinkHelper = (_IAudioTransformDisplay2Events_SinkHelper)m_aEventSinkHelpers[index];
								// Delegate.Equals compares target and method, so a new delegate
								// built from the same method and object matches the stored one.
								// Only the first match is removed: with a handler added twice, one
								// sink stays advised.
								if (sinkHelper.m_MouseMoveDelegate != null && sinkHelper.m_MouseMoveDelegate.Equals(value))
								{
									// The sink is taken out of the list, and then its connection
									// is cut with the cookie saved when it was added.
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									// Example: with three sinks listed, count is 3, so the loop
									// stops and the connection stays. With one sink listed, the
									// connection point is released and both fields become null, so
									// the next add runs Init again.
									if (count > 1)
									{
										break;
									}
									// Drops the runtime wrapper's reference to the connection
									// point now, instead of waiting for garbage collection.
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
									break;
								}
								// The index only moves on after a miss, because a match always
								// leaves the loop.
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// Same add and remove scheme as MouseMove, keyed on the MouseUp field of each sink.
		/// </summary>
		public event _IAudioTransformDisplay2Events_MouseUpEventHandler MouseUp
		{
			add
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransformDisplay2Events_SinkHelper sinkHelper = new _IAudioTransformDisplay2Events_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_MouseUpDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransformDisplay2Events_SinkHelper sinkHelper = (_IAudioTransformDisplay2Events_SinkHelper)m_aEventSinkHelpers[index];
								// Only sinks created for MouseUp have this field set, so sinks for
								// other events are skipped even while they stay in the shared
								// list.
								if (sinkHelper.m_MouseUpDelegate != null && sinkHelper.m_MouseUpDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
									break;
								}
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// Same scheme as MouseMove, keyed on the MouseDown field.
		/// </summary>
		public event _IAudioTransformDisplay2Events_MouseDownEventHandler MouseDown
		{
			add
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransformDisplay2Events_SinkHelper sinkHelper = new _IAudioTransformDisplay2Events_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_MouseDownDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransformDisplay2Events_SinkHelper sinkHelper = (_IAudioTransformDisplay2Events_SinkHelper)m_aEventSinkHelpers[index];
								if (sinkHelper.m_MouseDownDelegate != null && sinkHelper.m_MouseDownDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
									break;
								}
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// Same scheme as MouseMove, keyed on the MouseClick field.
		/// </summary>
		public event _IAudioTransformDisplay2Events_MouseClickEventHandler MouseClick
		{
			add
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransformDisplay2Events_SinkHelper sinkHelper = new _IAudioTransformDisplay2Events_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_MouseClickDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransformDisplay2Events_SinkHelper sinkHelper = (_IAudioTransformDisplay2Events_SinkHelper)m_aEventSinkHelpers[index];
								if (sinkHelper.m_MouseClickDelegate != null && sinkHelper.m_MouseClickDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
									break;
								}
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// Same scheme as MouseMove, keyed on the MouseDblClick field; the handler takes no
		/// arguments.
		/// </summary>
		public event _IAudioTransformDisplay2Events_MouseDblClickEventHandler MouseDblClick
		{
			add
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransformDisplay2Events_SinkHelper sinkHelper = new _IAudioTransformDisplay2Events_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_MouseDblClickDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransformDisplay2Events_SinkHelper sinkHelper = (_IAudioTransformDisplay2Events_SinkHelper)m_aEventSinkHelpers[index];
								if (sinkHelper.m_MouseDblClickDelegate != null && sinkHelper.m_MouseDblClickDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
									break;
								}
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// Same scheme as MouseMove, keyed on the ResetPoint field.
		/// </summary>
		public event _IAudioTransformDisplay2Events_ResetPointEventHandler ResetPoint
		{
			add
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransformDisplay2Events_SinkHelper sinkHelper = new _IAudioTransformDisplay2Events_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_ResetPointDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransformDisplay2Events_SinkHelper sinkHelper = (_IAudioTransformDisplay2Events_SinkHelper)m_aEventSinkHelpers[index];
								if (sinkHelper.m_ResetPointDelegate != null && sinkHelper.m_ResetPointDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									// With m_aEventSinkHelpers null, later remove calls for any
									// event do nothing until an add runs Init.
									m_aEventSinkHelpers = null;
									break;
								}
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// Receives the COM object that raises the events. The cast throws InvalidCastException if
		/// that object does not implement IConnectionPointContainer. Nothing is connected here;
		/// Init waits for the first subscription.
		/// </summary>
		public _IAudioTransformDisplay2Events_EventProvider(object pointContainer)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pointContainer;
		}

		/// <summary>
		/// Runs the cleanup in Finalize, which unadvises every listed sink and releases the
		/// connection point, and then GC.SuppressFinalize marks the object as not needing
		/// finalization.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			GC.SuppressFinalize(this);
		}
	}

	/// <summary>
	/// Sink for the transform component's two events. As with the display sink, each instance holds
	/// one handler, set by the provider after Advise.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IAudioTransform2Events_SinkHelper : _IAudioTransform2Events
	{
		public _IAudioTransform2Events_TransformBlockEventHandler m_TransformBlockDelegate;

		public _IAudioTransform2Events_EndTransformEventHandler m_EndTransformDelegate;

		/// <summary>
		/// Cookie from Advise, kept for Unadvise; 0 until the sink is advised.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// Percent is passed through as received; the sink neither clamps nor checks it.
		/// </summary>
		public void TransformBlock(int Percent)
		{
			if (m_TransformBlockDelegate != null)
			{
				m_TransformBlockDelegate(Percent);
			}
		}

		/// <summary>
		/// Forwards with no arguments; it is ignored when this sink was made for TransformBlock.
		/// </summary>
		public void EndTransform()
		{
			if (m_EndTransformDelegate != null)
			{
				m_EndTransformDelegate();
			}
		}

		/// <summary>
		/// Starts inert, with no cookie and no delegates, until a provider advises it.
		/// </summary>
		internal _IAudioTransform2Events_SinkHelper()
		{
			m_dwCookie = 0;
			m_TransformBlockDelegate = null;
			m_EndTransformDelegate = null;
		}
	}

	internal sealed partial class _IAudioTransform2Events_EventProvider : _IAudioTransform2Events_Event, IDisposable
	{
		/// <summary>
		/// Cast from the constructor's argument; Init asks it for the transform events' connection
		/// point.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// Null before the first subscription and after the last removal, as in the display
		/// provider.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;

		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Same lazy connect as the display provider, for the transform's outgoing interface.
		/// </summary>
		private void Init()
		{
			// These bytes differ from the display provider's, so each provider connects to its own
			// connection point.
			Guid riid = new Guid(new byte[16]
			{
				44, 80, 99, 163, 159, 184, 9, 79, 186, 105,
				214, 129, 37, 10, 16, 118
			});
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out m_ConnectionPoint);
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// One sink and one advise connection for each handler added; the lock, the lazy Init and
		/// the removal rules match the display provider's.
		/// </summary>
		public event _IAudioTransform2Events_TransformBlockEventHandler TransformBlock
		{
			add
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransform2Events_SinkHelper sinkHelper = new _IAudioTransform2Events_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_TransformBlockDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransform2Events_SinkHelper sinkHelper = (_IAudioTransform2Events_SinkHelper)m_aEventSinkHelpers[index];
								// Matches only on the TransformBlock field; the first equal
								// delegate is removed.
								if (sinkHelper.m_TransformBlockDelegate != null && sinkHelper.m_TransformBlockDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									// The connection stays while other sinks remain. When the only
									// sink goes, the connection point is released and the next add
									// reconnects.
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
									break;
								}
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// Same scheme as TransformBlock, keyed on the EndTransform field.
		/// </summary>
		public event _IAudioTransform2Events_EndTransformEventHandler EndTransform
		{
			add
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransform2Events_SinkHelper sinkHelper = new _IAudioTransform2Events_SinkHelper();
					m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
					sinkHelper.m_EndTransformDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
			remove
			{
				System.Threading.Monitor.Enter(this);
				try
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransform2Events_SinkHelper sinkHelper = (_IAudioTransform2Events_SinkHelper)m_aEventSinkHelpers[index];
								// A handler that was never added finds no match, and nothing
								// changes.
								if (sinkHelper.m_EndTransformDelegate != null && sinkHelper.m_EndTransformDelegate.Equals(value))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
									break;
								}
								index++;
							}
							while (index < count);
						}
					}
				}
				finally
				{
					System.Threading.Monitor.Exit(this);
				}
			}
		}

		/// <summary>
		/// The cast throws if the object lacks IConnectionPointContainer; connecting waits until
		/// the first add.
		/// </summary>
		public _IAudioTransform2Events_EventProvider(object pointContainer)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pointContainer;
		}

		/// <summary>
		/// Unadvises all sinks and releases the connection point through Finalize, then marks the
		/// object as not needing finalization.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			GC.SuppressFinalize(this);
		}
	}
}

namespace PrireTec {
    /// <summary>
    /// ComImport coclass for the display component; new creates it through COM by the CLSID in
    /// GuidAttribute, and the members are extern because calls go to the COM object.
    /// ComSourceInterfaces names the event interface in a null-separated list that ends with a
    /// double null, which wires this class's events to _IAudioTransformDisplay2Events_Event.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("PrireTec._IAudioTransformDisplay2Events\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("5F752827-675A-445A-B5F5-5A3BF9F49D06")]
    public class AudioTransformDisplay2Class : IAudioTransformDisplay2, AudioTransformDisplay2, _IAudioTransformDisplay2Events_Event {

        /// <summary>
        /// DispIds 1 to 7 match those of IAudioTransformDisplay2. InternalCall leaves the body to
        /// the runtime, which forwards the call through the COM interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern System.Array GetLineArray();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern System.Array GetPointArray();

        /// <summary>
        /// The array is passed by ref but marked In only, so nothing is copied back into the
        /// caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void SetPointArray([System.Runtime.InteropServices.InAttribute()] ref System.Array Array);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void SetPoint(int Index, float Param1, float Param2);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern float MouseXToScaleX([System.Runtime.InteropServices.InAttribute()] int MouseX);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern float MouseYToScaleY([System.Runtime.InteropServices.InAttribute()] int MouseY);

        /// <summary>
        /// Both strings are marshaled as BSTRs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void Register([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrUser, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrPassword);

        /// <summary>
        /// Extern events are bound through _IAudioTransformDisplay2Events_Event, so adding or
        /// removing a handler here goes through _IAudioTransformDisplay2Events_EventProvider.
        /// </summary>
        public virtual extern event _IAudioTransformDisplay2Events_MouseMoveEventHandler MouseMove;

        public virtual extern event _IAudioTransformDisplay2Events_MouseUpEventHandler MouseUp;

        public virtual extern event _IAudioTransformDisplay2Events_MouseDownEventHandler MouseDown;

        public virtual extern event _IAudioTransformDisplay2Events_MouseClickEventHandler MouseClick;

        public virtual extern event _IAudioTransformDisplay2Events_MouseDblClickEventHandler MouseDblClick;

        public virtual extern event _IAudioTransformDisplay2Events_ResetPointEventHandler ResetPoint;
    }

    /// <summary>
    /// Four values, 0 to 3, with no gaps.
    /// </summary>
    public enum BorderTypeConstants {

        bNone = 0,

        bSingle = 1,

        bLowered = 2,

        bRaised = 3,
    }

    /// <summary>
    /// Each value equals the number of channels: MONO is 1 and STEREO is 2.
    /// </summary>
    public enum ChannelsConstants {

        MONO = 1,

        STEREO = 2,
    }

    /// <summary>
    /// NOERRORS is 0 and every failure is negative: -10 to -24 in steps of one, plus UNEXPECTED at
    /// -40. So a success check can test for zero; -1 to -9 and -25 to -39 are unused.
    /// </summary>
    public enum ErrorConstants {

        NOERRORS = 0,

        BUSY = -10,

        MEMORY = -11,

        FORMATFILE = -12,

        FORMATNOTSUPPORT = -13,

        OUTDRIVER = -14,

        INPDRIVER = -15,

        MIXERDRIVER = -16,

        ACMDRIVER = -17,

        FILEACCESS = -18,

        INVALIDOPERATION = -19,

        INVALIDPARAM = -20,

        ASPIDRIVER = -21,

        CONTROLNOTINSTALLED = -22,

        INDEXOUTOFRANGE = -23,

        STREAM = -24,

        UNEXPECTED = -40,
    }

    /// <summary>
    /// Sample rates in hertz, with names rounded down to whole kilohertz: FQ_44_KHZ is 44100,
    /// FQ_22_KHZ is 22050, FQ_11_KHZ is 11025 and FQ_88_KHZ is 88200.
    /// </summary>
    public enum FrequencyConstants {

        FQ_96_KHZ = 96000,

        FQ_88_KHZ = 88200,

        FQ_48_KHZ = 48000,

        FQ_44_KHZ = 44100,

        FQ_32_KHZ = 32000,

        FQ_24_KHZ = 24000,

        FQ_22_KHZ = 22050,

        FQ_16_KHZ = 16000,

        FQ_12_KHZ = 12000,

        FQ_11_KHZ = 11025,

        FQ_8_KHZ = 8000,

        FQ_6_KHZ = 6000,
    }
}

namespace PrireTec
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// TypeLibType FDual marks the interface dual and oleautomation-compatible, so every call can
    /// go through the vtable and every argument must be an automation type. Members must stay in
    /// this order, because the runtime binds vtable slots by position, not by DispId.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("E5DCCF94-0957-45ea-AD1C-87AE5763067D")]
    public interface IAudioTransform2
    {
        /// <summary>
        /// Arrays travel as SAFEARRAYs of VARIANT in both directions, so in .NET the result arrives
        /// as an object array and each input element is marshaled as a VARIANT. StereoArray is
        /// marked In only, so the caller's variable is not replaced.
        /// </summary>
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1)]
        Array GetLeftStereoChannel([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array StereoArray);
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Array GetRightStereoChannel([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array StereoArray);
        /// <summary>
        /// Both inputs are In only; the combined array comes back only as the return value.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array MakeStereoFromArrays([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array LeftArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array RightArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [DispId(4)]
        Array MakeStereoFromMono([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array MonoArray);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array MakeMonoFromStereo([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array StereoArray);
        /// <summary>
        /// Each input has its own gain: Ampl1 goes with InpArray1 and Amp2 with InpArray2.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array MixArrays([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array InpArray1, [In] float Ampl1, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array InpArray2, [In] float Amp2);
        /// <summary>
        /// WavArray is In, Out, as it is on every void method here that takes it: the array the
        /// component leaves behind is copied back into the caller's variable, and the method
        /// returns nothing.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MixStereoChannels([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float LLAmp, [In] float LRAmp, [In] float RLAmp, [In] float RRAmp);
        /// <summary>
        /// WavArray is In only, so the caller's variable stays as it was and the result comes back
        /// as the return value.
        /// </summary>
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Array DuplicateArray([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array WavArray);
        /// <summary>
        /// DispId 9 is skipped between DuplicateArray and Resample.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Resample([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Rate);
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PitchShift([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Rate);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(12)]
        void TimeStretch([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray, [In] float Rate);
        /// <summary>
        /// NoiseType is a plain int; no enum here lists its values.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(13)]
        void AddNoise([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbNoiseLevel, [In] int NoiseType);
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TrimLeft([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float dbTrimLevel, [In] float FadeTime);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(15)]
        void TrimRight([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbTrimLevel, [In] float FadeTime);
        /// <summary>
        /// DispIds 17 to 19 are skipped before Silence takes 20.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DeleteSilence([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float dbThreshold, [In] float AttackTime, [In] float ReleaseTime);
        /// <summary>
        /// Takes only the array, with no level or time arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(20)]
        void Silence([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray);
        [DispId(21)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reverse([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(22)]
        void Invert([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(23)]
        void Amplify([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Amp);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(24)]
        void Fade([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float AmpLeft, [In] float AmpRight);
        /// <summary>
        /// A bool on a COM interface is marshaled as a VARIANT_BOOL by default, so true travels as
        /// -1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(25)]
        void Normalize([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Normalization, [In] bool DCBiasAdjust);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(26)]
        void Vibrato([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float SweepDepth, [In] float SweepFrequency, [In] float SweepPhase);
        /// <summary>
        /// EnvelopeArray is In only; only WavArray is copied back.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Envelope([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array EnvelopeArray);
        [DispId(28)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Compressor([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbThreshold, [In] float CompressionRate, [In] float RMSTime);
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Expander([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbThreshold, [In] float ExpansionRate, [In] float RMSTime);
        /// <summary>
        /// DispIds 30 to 39 are skipped before Delay takes 40.
        /// </summary>
        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Delay([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray, [In] float DelayTime, [In] float MixDepth, [In] float FeedBackGain);
        [DispId(41)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Flanger([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float DelayRate, [In] float MixDepth, [In] float FeedBackGain, [In] float SweepDepth, [In] float SweepRate, [In] float SweepPhase);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(42)]
        void Chorus([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float DelayRate, [In] float MixDepth, [In] float FeedBackGain, [In] float SweepDepth, [In] float SweepRate, [In] float SweepPhase);
        [DispId(43)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Phaser([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out, In] ref Array WavArray, [In] float DelayTime, [In] float MixDepth, [In] float FeedBackGain);
        /// <summary>
        /// nTapDelay is the only int among the float parameters.
        /// </summary>
        [DispId(44)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reverb([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float DelayTime, [In] float MixDepth, [In] float FeedBackGain, [In] float ReverbrationGain, [In] float ReverbrationFrequency, [In] int nTapDelay);
        /// <summary>
        /// DispIds 45 to 49 are skipped before the filters start at 50.
        /// </summary>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LowPassFilter([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(51)]
        void HighPassFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(52)]
        void BandPassFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [DispId(53)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NotchFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(54)]
        void PeakEQFilter([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In, Out] ref Array WavArray, [In] float dbGain, [In] float Frequency, [In] float Steepness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(55)]
        void LowShelfFilter([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbGain, [In] float Frequency, [In] float Steepness);
        [DispId(56)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void HighShelfFilter([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In] float dbGain, [In] float Frequency, [In] float Steepness);
        /// <summary>
        /// dbGainArray and FreqArray are In only and are passed as separate arrays.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(57)]
        void Equalizer([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array dbGainArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array FreqArray);
        [DispId(58)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void FFTFilter([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array FFTArray);
        /// <summary>
        /// Three In-only arrays go with WavArray; Quality is a plain int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(59)]
        void FIRFilter([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), Out] ref Array WavArray, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array FreqArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array dbGainArray, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array WeightArray, [In] int Quality);
        /// <summary>
        /// Unlike the other methods that return arrays, FFTPower and FFTPhase also mark WavArray
        /// In, Out, so the caller's variable can be replaced and a result returned as well.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(60)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array FFTPower([In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(61)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        Array FFTPhase([Out, In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)] ref Array WavArray);
        /// <summary>
        /// DispIds 62 to 69 are skipped; it takes no arguments.
        /// </summary>
        [DispId(70)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CancelTransform();
        /// <summary>
        /// Takes and returns a single float; the conversion is done by the component.
        /// </summary>
        [DispId(71)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        float PercentToDB([In] float PercentValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(72)]
        float DBToPercent([In] float dbValue);
        /// <summary>
        /// DispIds 73 to 79 are skipped. Both strings are marshaled as BSTRs marked In, unlike the
        /// display interface's Register, which has DispId 7.
        /// </summary>
        [DispId(80)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Register([In, MarshalAs(UnmanagedType.BStr)] string strUser, [MarshalAs(UnmanagedType.BStr), In] string strPassword);
    }

    /// <summary>
    /// Dual interface of the display component. The coclass declares the same seven members with
    /// the same DispIds, and vtable order matters here as it does for IAudioTransform2.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("BF01687F-1B86-4b60-846B-9493F43C9157")]
    public interface IAudioTransformDisplay2
    {
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1)]
        Array GetLineArray();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT)]
        [DispId(2)]
        Array GetPointArray();
        /// <summary>
        /// Marked In only, so the caller's array reference is not replaced.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        void SetPointArray([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_VARIANT), In] ref Array Array);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetPoint(int Index, float Param1, float Param2);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(5)]
        float MouseXToScaleX([In] int MouseX);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        float MouseYToScaleY([In] int MouseY);
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Register([MarshalAs(UnmanagedType.BStr)] string bstrUser, [MarshalAs(UnmanagedType.BStr)] string bstrPassword);
    }

    public enum SplineTypeConstants
    {
        stNone = 0,
        stOne = 1,
        stTwo = 2
    }

    /// <summary>
    /// InterfaceIsIDispatch makes this a dispinterface. Events come in through IDispatch.Invoke by
    /// DispId, so the DispIds must match the component's outgoing interface, while member order
    /// does not matter.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("A363502C-B89F-4f09-BA69-D681250A1076"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _IAudioTransform2Events
    {
        /// <summary>
        /// DispIds 1 and 2 must match what the component invokes.
        /// _IAudioTransform2Events_SinkHelper implements both and forwards each to its delegate.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void TransformBlock([In] int Percent);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EndTransform();
    }

    /// <summary>
    /// ComVisible(false) keeps the handler delegates out of COM; they are used only on the .NET
    /// side, by the sinks and the providers.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IAudioTransform2Events_EndTransformEventHandler();

    [ComVisible(false)]
    public delegate void _IAudioTransform2Events_TransformBlockEventHandler([In] int Percent);

    /// <summary>
    /// Dispinterface for the display's outgoing calls; its six DispIds map to the six forwarding
    /// methods of _IAudioTransformDisplay2Events_SinkHelper.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("245A8BB6-7D49-4aa3-9314-650F26734B7A"), TypeLibType(TypeLibTypeFlags.FDispatchable), ComImport]
    public interface _IAudioTransformDisplay2Events
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseMove(int X, int Y);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseUp(int X, int Y);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseDown(int X, int Y);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseClick(int X, int Y);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void MouseDblClick();
        /// <summary>
        /// The only display event that carries one argument instead of coordinates or none.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void ResetPoint(int TickIndex);
    }

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseClickEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseDblClickEventHandler();

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseDownEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseMoveEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_MouseUpEventHandler(int X, int Y);

    [ComVisible(false)]
    public delegate void _IAudioTransformDisplay2Events_ResetPointEventHandler(int TickIndex);

    /// <summary>
    /// Coclass interface of the transform: the default interface with the event interface.
    /// </summary>
    [ComImport, Guid("E5DCCF94-0957-45ea-AD1C-87AE5763067D")]
    public interface AudioTransform2 : IAudioTransform2, _IAudioTransform2Events_Event
    {
    }

    /// <summary>
    /// Coclass interface for the display: it has the same GUID as IAudioTransformDisplay2, so a
    /// cast to it asks COM for that interface, and its events come through
    /// _IAudioTransformDisplay2Events_Event.
    /// </summary>
    [ComImport, Guid("BF01687F-1B86-4b60-846B-9493F43C9157")]
    public interface AudioTransformDisplay2 : IAudioTransformDisplay2, _IAudioTransformDisplay2Events_Event
    {
    }

    /// <summary>
    /// Managed view of the outgoing interface; the event provider connects each handler.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden), ComEventInterface(typeof(_IAudioTransform2Events), typeof(_IAudioTransform2Events_EventProvider))]
    public interface _IAudioTransform2Events_Event
    {
        /// <summary>
        /// Both events share one provider and one connection point, with one sink per handler.
        /// </summary>
        event _IAudioTransform2Events_TransformBlockEventHandler TransformBlock;
        event _IAudioTransform2Events_EndTransformEventHandler EndTransform;
    }

    /// <summary>
    /// ComEventInterface ties this interface to the source interface and to
    /// _IAudioTransformDisplay2Events_EventProvider, which the runtime creates, passing it the COM
    /// object, to handle add and remove for these six events.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden), ComEventInterface(typeof(_IAudioTransformDisplay2Events), typeof(_IAudioTransformDisplay2Events_EventProvider))]
    public interface _IAudioTransformDisplay2Events_Event
    {
        event _IAudioTransformDisplay2Events_MouseMoveEventHandler MouseMove;
        event _IAudioTransformDisplay2Events_MouseUpEventHandler MouseUp;
        event _IAudioTransformDisplay2Events_MouseDownEventHandler MouseDown;
        event _IAudioTransformDisplay2Events_MouseClickEventHandler MouseClick;
        event _IAudioTransformDisplay2Events_MouseDblClickEventHandler MouseDblClick;
        event _IAudioTransformDisplay2Events_ResetPointEventHandler ResetPoint;
    }

    /// <summary>
    /// Releases every subscription still advised when the provider is disposed or collected.
    /// </summary>
    internal sealed partial class _IAudioTransform2Events_EventProvider
    {
        /// <summary>
        /// Unadvises each listed sink by its cookie, empties the list and releases the connection
        /// point. If the provider was never connected or its last handler was already removed,
        /// m_ConnectionPoint is null and nothing happens.
        /// </summary>
        private void Finalize()
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint != null)
                {
                    // The list is non-null here, because Init creates it together with the
                    // connection point and remove clears both together.
                    foreach (_IAudioTransform2Events_SinkHelper sinkHelper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // The list is cleared but kept, unlike in the remove accessors; a later add
                    // still runs Init because m_ConnectionPoint becomes null, and Init replaces
                    // the list.
                    m_aEventSinkHelpers.Clear();
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
    }

    internal sealed partial class _IAudioTransformDisplay2Events_EventProvider
    {
        /// <summary>
        /// Same cleanup for the display events: all six kinds of sink share one list and one
        /// connection point, so a single pass unadvises all of them.
        /// </summary>
        private void Finalize()
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (_IAudioTransformDisplay2Events_SinkHelper sinkHelper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    m_aEventSinkHelpers.Clear();
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                    // Setting the field to null makes the next add call Init, so the display
                    // events connect again on demand.
                    m_ConnectionPoint = null;
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
