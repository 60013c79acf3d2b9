/*
 * Connects a COM object's outgoing event interface to .NET delegates for four events: mouse down,
 * mouse click, mouse up and volume change. The constructor only stores the object as a connection
 * point container. The first add, or any add after everything was removed, runs Init to find one
 * connection point and start an empty helper list. Each add advises a new sink helper on that
 * connection point, stores the cookie and handler in the helper, and appends it to the list. Each
 * remove unadvises the first helper whose delegate for that event is equal to the given handler.
 * Removing the only remaining helper releases the connection point and resets both fields. The
 * finalizer, which Dispose can call early, unadvises whatever is left. Every add, remove and the
 * finalizer run under a lock on this instance.
 */
using System;
using System.Diagnostics;
using System.Threading;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security.Permissions;
namespace CalvoLio {
	// Event provider class for _INCTPlayButtonB2Events
	[ComVisible(false), DebuggerNonUserCode()]
	internal sealed partial class _INCTPlayButtonB2Events_EventProvider : _INCTPlayButtonB2Events_Event, IDisposable {
		/// <summary>
		/// Kept only so Init can ask it for the connection point each time one is needed.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Null until the first add and after the last remove. Otherwise it holds one helper per
		/// live subscription across all four events.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// One connection point serves all four events. Each helper holds its own cookie on it.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
		private void Init() {
			IConnectionPoint pConnectionPoint = null;
			// The fixed interface id passed to FindConnectionPoint to choose which outgoing
			// interface to attach to.
			Guid tmp_guid = new System.Guid(new byte[] {0x89,0xDA,0xAC,0x9B,0xD4,0x8C,0x39,0x46,0x93,0x9F,0xE7,0xCB,0xF1,0xD8,0x26,0x30});
			m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out pConnectionPoint);
			m_ConnectionPoint = pConnectionPoint;
			// Init replaces the list outright. It runs only when no connection point is live, so
			// no helpers are lost.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		public void add_MouseDown(_INCTPlayButtonB2Events_MouseDownEventHandler handler) {
			Monitor.Enter(this);
			try {
				// A null connection point is the sign that nothing is subscribed, whether this is
				// the first add or a full removal came before.
				if (m_ConnectionPoint == null) {
					Init();
				}
				// Every add gets its own helper, even for a handler already present. Two adds of
				// one handler give two entries and two cookies.
				_INCTPlayButtonB2Events_SinkHelper helper = new _INCTPlayButtonB2Events_SinkHelper();
				int cookie = 0;
				// The source hands back a cookie identifying this advise. It is the only thing
				// Unadvise takes later.
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseDownDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_MouseDown(_INCTPlayButtonB2Events_MouseDownEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					// cnt is the count before removal. With 4 helpers and a match at index 2,
					// RemoveAt(2) leaves 3 and the loop breaks because 4 > 1. With cnt 1 the
					// removed helper was the last, so the release below runs.
					if (index < cnt) {
						do {
							_INCTPlayButtonB2Events_SinkHelper helper = (_INCTPlayButtonB2Events_SinkHelper)m_aEventSinkHelpers[index];
							// A helper carries only the delegate for the event it was added for,
							// so helpers for other events have null here and are skipped. Equals
							// matches on target and method, and only the first match is removed.
							if ((helper.m_MouseDownDelegate != null) && helper.m_MouseDownDelegate.Equals(handler)) {
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);
								if (cnt > 1) {
									break;
								}
								// After the release, both fields go back to null so the next add
								// runs Init again.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
								break;
							}
							index++;
						} while (index < cnt);
					}
				}
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void add_MouseClick(_INCTPlayButtonB2Events_MouseClickEventHandler handler) {
			Monitor.Enter(this);
			try {
				// add_MouseClick follows the same path as add_MouseDown, but the handler goes into
				// the click field.
				if (m_ConnectionPoint == null) {
					Init();
				}
				_INCTPlayButtonB2Events_SinkHelper helper = new _INCTPlayButtonB2Events_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseClickDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_MouseClick(_INCTPlayButtonB2Events_MouseClickEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTPlayButtonB2Events_SinkHelper helper = (_INCTPlayButtonB2Events_SinkHelper)m_aEventSinkHelpers[index];
							// Only the click field is checked, so a delegate added for another
							// event is never removed here.
							if ((helper.m_MouseClickDelegate != null) && helper.m_MouseClickDelegate.Equals(handler)) {
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);
								if (cnt > 1) {
									break;
								}
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
								break;
							}
							index++;
						} while (index < cnt);
					}
				}
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void add_MouseUp(_INCTPlayButtonB2Events_MouseUpEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				_INCTPlayButtonB2Events_SinkHelper helper = new _INCTPlayButtonB2Events_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseUpDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_MouseUp(_INCTPlayButtonB2Events_MouseUpEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTPlayButtonB2Events_SinkHelper helper = (_INCTPlayButtonB2Events_SinkHelper)m_aEventSinkHelpers[index];
							if ((helper.m_MouseUpDelegate != null) && helper.m_MouseUpDelegate.Equals(handler)) {
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);
								if (cnt > 1) {
									break;
								}
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
								break;
							}
							index++;
						} while (index < cnt);
					}
				}
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void add_ChangeVolume(_INCTPlayButtonB2Events_ChangeVolumeEventHandler handler) {
			Monitor.Enter(this);
			try {
				// Volume-change handlers share the connection point and list with the mouse
				// events.
				if (m_ConnectionPoint == null) {
					Init();
				}
				_INCTPlayButtonB2Events_SinkHelper helper = new _INCTPlayButtonB2Events_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ChangeVolumeDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_ChangeVolume(_INCTPlayButtonB2Events_ChangeVolumeEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					// Removal works as in the other remove methods: an unmatched handler or a null
					// list leaves everything unchanged.
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTPlayButtonB2Events_SinkHelper helper = (_INCTPlayButtonB2Events_SinkHelper)m_aEventSinkHelpers[index];
							if ((helper.m_ChangeVolumeDelegate != null) && helper.m_ChangeVolumeDelegate.Equals(handler)) {
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);
								if (cnt > 1) {
									break;
								}
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
								break;
							}
							index++;
						} while (index < cnt);
					}
				}
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Builds nothing up front: the container is only cast and stored. A cast failure throws
		/// InvalidCastException.
		/// </summary>
		public _INCTPlayButtonB2Events_EventProvider(object pContainer) : base() {
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pContainer;
		}
		/// <summary>
		/// The interface's events are implemented explicitly and forwarded, so subscribing through
		/// the interface takes the lock like a direct add_ or remove_ call.
		/// </summary>
		event _INCTPlayButtonB2Events_MouseDownEventHandler _INCTPlayButtonB2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
		event _INCTPlayButtonB2Events_MouseClickEventHandler _INCTPlayButtonB2Events_Event.MouseClick { add { add_MouseClick(value); } remove { remove_MouseClick(value); } }
		event _INCTPlayButtonB2Events_MouseUpEventHandler _INCTPlayButtonB2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
		event _INCTPlayButtonB2Events_ChangeVolumeEventHandler _INCTPlayButtonB2Events_Event.ChangeVolume { add { add_ChangeVolume(value); } remove { remove_ChangeVolume(value); } }
		
		/// <summary>
		/// Unadvises every sink still subscribed and releases the connection point. Dispose runs
		/// it at once; otherwise the collector does.
		/// </summary>
		~_INCTPlayButtonB2Events_EventProvider() {
			Monitor.Enter(this);
			// Exceptions from Unadvise or ReleaseComObject are caught and dropped, so the
			// finalizer and Dispose never throw them.
			try {
				// If a connection point is live, the list is also non-null, because Init sets both
				// and remove clears both together.
				if (m_ConnectionPoint != null) {
					// Each remaining helper is unadvised by its cookie. The list and fields are
					// left as they are.
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTPlayButtonB2Events_SinkHelper helper = (_INCTPlayButtonB2Events_SinkHelper)m_aEventSinkHelpers[index];
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							index++;
						} while (index < cnt);
					}
					Marshal.ReleaseComObject(m_ConnectionPoint);
				}
			}
			catch (Exception) {
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		
		public void Dispose() {
			 // The override above is reached through reflection on Object.Finalize, which runs the
			 // cleanup immediately. SuppressFinalize then keeps the collector from running it a
			 // second time.
			 typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			 System.GC.SuppressFinalize(this);
		}
	}
}
