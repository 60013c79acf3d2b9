using System;
using System.Runtime.InteropServices;

namespace PrireTec
{
	/// <summary>
	/// Sink for the display's events. One instance serves one subscription: only one delegate field
	/// is set, and calls for the other events fall through the null checks.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IAudioTransformDisplay2Events_SinkHelper : _IAudioTransformDisplay2Events
	{
		public _IAudioTransformDisplay2Events_MouseMoveEventHandler m_MouseMoveDelegate;

		public _IAudioTransformDisplay2Events_MouseUpEventHandler m_MouseUpDelegate;

		public _IAudioTransformDisplay2Events_MouseDownEventHandler m_MouseDownDelegate;

		public _IAudioTransformDisplay2Events_MouseClickEventHandler m_MouseClickDelegate;

		public _IAudioTransformDisplay2Events_MouseDblClickEventHandler m_MouseDblClickDelegate;

		public _IAudioTransformDisplay2Events_ResetPointEventHandler m_ResetPointDelegate;

		/// <summary>
		/// Cookie returned by Advise; stays 0 until the provider stores it.
		/// </summary>
		public int m_dwCookie;

		public void MouseMove(int a, int b)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(a, b);
			}
		}

		public void MouseUp(int a, int b)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(a, b);
			}
		}

		public void MouseDown(int a, int b)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(a, b);
			}
		}

		public void MouseClick(int a, int b)
		{
			if (m_MouseClickDelegate != null)
			{
				m_MouseClickDelegate(a, b);
			}
		}

		/// <summary>
		/// Double click carries no coordinates, unlike the other mouse events.
		/// </summary>
		public void MouseDblClick()
		{
			if (m_MouseDblClickDelegate != null)
			{
				m_MouseDblClickDelegate();
			}
		}

		public void ResetPoint(int a)
		{
			if (m_ResetPointDelegate != null)
			{
				m_ResetPointDelegate(a);
			}
		}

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
		/// Set once by the constructor; FindConnectionPoint is called on it only from Init.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// One sink helper per active subscription, across all event kinds; the count of this list
		/// decides when the connection point is released.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;

		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
			// These bytes form the id of the outgoing event interface requested from the
			// container. They must match the id the component declares, or FindConnectionPoint
			// fails with an exception.
			Guid riid = new Guid(new byte[16]
			{
				182, 139, 90, 36, 73, 125, 163, 74, 147, 20,
				101, 15, 38, 115, 75, 122
			});
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
			m_ConnectionPoint = ppCP;
			// A new empty list goes with each fresh connection point.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		public event _IAudioTransformDisplay2Events_MouseMoveEventHandler MouseMove
		{
			add
			{
				// Every add and remove locks this provider instance, so the shared list and
				// connection point change under one lock.
				System.Threading.Monitor.Enter(this);
				try
				{
					// The connection point is looked up lazily on the first add, and again after
					// the last remove has released it.
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_IAudioTransformDisplay2Events_SinkHelper sinkHelper = new _IAudioTransformDisplay2Events_SinkHelper();
					// Each handler gets its own sink and its own Advise call, so the source calls
					// every sink for every event. Only the delegate field set below forwards
					// anything.
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
					// The delegate is stored after Advise. If Advise throws, the helper is never
					// added and no cookie is recorded.
					sinkHelper.m_MouseMoveDelegate = value;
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
					// Null before the first add and after the last remove; removal then does
					// nothing.
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						int index = 0;
						if (0 < count)
						{
							do
							{
								_IAudioTransformDisplay2Events_SinkHelper sinkHelper = (_IAudioTransformDisplay2Events_SinkHelper)m_aEventSinkHelpers[index];
								// Only the first helper whose handler equals value is dropped, so
								// a handler added twice needs two removals. A value that matches
								// nothing leaves every subscription in place.
								if (sinkHelper.m_MouseMoveDelegate != null && (sinkHelper.m_MouseMoveDelegate.Equals(value) ? true : false))
								{
									m_aEventSinkHelpers.RemoveAt(index);
									// The cookie from Advise is the only key the source accepts
									// for ending this one subscription.
									m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									// count was read before RemoveAt and covers helpers of all six
									// events, since they share one list. With MouseMove and
									// ResetPoint subscribed, count is 2, so removing MouseMove
									// keeps the connection point; removing ResetPoint then sees 1
									// and releases it.
									if (count > 1)
									{
										break;
									}
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									// Nulling both fields makes the next add run Init again and
									// look the connection point up afresh.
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
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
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
								if (sinkHelper.m_MouseUpDelegate != null && (sinkHelper.m_MouseUpDelegate.Equals(value) ? true : false))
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
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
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
								if (sinkHelper.m_MouseDownDelegate != null && (sinkHelper.m_MouseDownDelegate.Equals(value) ? true : false))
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
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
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
								if (sinkHelper.m_MouseClickDelegate != null && (sinkHelper.m_MouseClickDelegate.Equals(value) ? true : false))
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
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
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
								if (sinkHelper.m_MouseDblClickDelegate != null && (sinkHelper.m_MouseDblClickDelegate.Equals(value) ? true : false))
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
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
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
								if (sinkHelper.m_ResetPointDelegate != null && (sinkHelper.m_ResetPointDelegate.Equals(value) ? true : false))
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
		/// The cast throws InvalidCastException if pointContainer is not a connection point
		/// container. No connection point is sought until the first handler is added.
		/// </summary>
		public _IAudioTransformDisplay2Events_EventProvider(object pointContainer)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pointContainer;
		}

		/// <summary>
		/// Runs the finalization cleanup now, then SuppressFinalize keeps the collector from
		/// running it a second time.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			GC.SuppressFinalize(this);
		}
	}

	/// <summary>
	/// Sink for the transform's block-progress and completion events. As with the display sink,
	/// each instance carries the delegate of one subscription.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IAudioTransform2Events_SinkHelper : _IAudioTransform2Events
	{
		public _IAudioTransform2Events_TransformBlockEventHandler m_TransformBlockDelegate;

		public _IAudioTransform2Events_EndTransformEventHandler m_EndTransformDelegate;

		public int m_dwCookie;

		public void TransformBlock(int a)
		{
			if (m_TransformBlockDelegate != null)
			{
				m_TransformBlockDelegate(a);
			}
		}

		public void EndTransform()
		{
			if (m_EndTransformDelegate != null)
			{
				m_EndTransformDelegate();
			}
		}

		internal _IAudioTransform2Events_SinkHelper()
		{
			m_dwCookie = 0;
			m_TransformBlockDelegate = null;
			m_EndTransformDelegate = null;
		}
	}

	internal sealed partial class _IAudioTransform2Events_EventProvider : _IAudioTransform2Events_Event, IDisposable
	{
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		private System.Collections.ArrayList m_aEventSinkHelpers;

		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
			// Id of the transform's event interface, looked up the same way as in the display
			// provider.
			Guid riid = new Guid(new byte[16]
			{
				44, 80, 99, 163, 159, 184, 9, 79, 186, 105,
				214, 129, 37, 10, 16, 118
			});
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
			m_ConnectionPoint = ppCP;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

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
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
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
								// Same rule as the display provider: the first matching helper is
								// removed. The connection point is released only when count was 1
								// before removal, and that count includes both TransformBlock and
								// EndTransform subscriptions.
								if (sinkHelper.m_TransformBlockDelegate != null && (sinkHelper.m_TransformBlockDelegate.Equals(value) ? true : false))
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
					m_ConnectionPoint.Advise(sinkHelper, out var pdwCookie);
					sinkHelper.m_dwCookie = pdwCookie;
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
								if (sinkHelper.m_EndTransformDelegate != null && (sinkHelper.m_EndTransformDelegate.Equals(value) ? true : false))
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
		/// The cast throws InvalidCastException for an object that is not a connection point
		/// container.
		/// </summary>
		public _IAudioTransform2Events_EventProvider(object pointContainer)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pointContainer;
		}

		public void Dispose()
		{
			Finalize();
			GC.SuppressFinalize(this);
		}
	}
}
