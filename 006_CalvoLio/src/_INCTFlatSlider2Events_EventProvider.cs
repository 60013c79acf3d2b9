/*
 * Connects a COM object's outgoing event interface to .NET delegates for mouse down, mouse up and
 * value change. The constructor stores the object as a connection point container. The first add
 * runs Init, which looks up one connection point and starts an empty list of sink helpers. Each
 * add creates its own helper, advises it on that shared connection point and keeps the returned
 * cookie. Each remove finds the first helper holding an equal delegate and unadvises its cookie.
 * When the removed helper was the last one, the connection point is released and both fields
 * return to null, so a later add starts over through Init. All adds and removes, and the
 * finalizer, hold the lock on this instance while they run.
 */
using System;
using System.Diagnostics;
using System.Threading;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security.Permissions;
namespace CalvoLio {
	// Event provider class for _INCTFlatSlider2Events
	[ComVisible(false), DebuggerNonUserCode()]
	internal sealed partial class _INCTFlatSlider2Events_EventProvider : _INCTFlatSlider2Events_Event, IDisposable {
		/// <summary>
		/// Set only by the constructor and read only by Init to look up the connection point;
		/// nothing here releases it.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one sink helper per successful add, in the order added. It is null before the
		/// first add and again after the last helper is removed.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Shared by every helper. Null means no subscription is live, and add checks for that to
		/// decide whether Init must run.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
		private void Init() {
			IConnectionPoint pConnectionPoint = null;
			// The fixed interface id of the event source whose connection point the container is
			// asked for.
			Guid tmp_guid = new System.Guid(new byte[] {0x40,0xC0,0x93,0x0,0x93,0xFF,0x6D,0x4E,0x9A,0x86,0x90,0xF0,0xAA,0x68,0x87,0x1C});
			m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out pConnectionPoint);
			m_ConnectionPoint = pConnectionPoint;
			// A fresh list on every Init, so no helper from before a full release carries over.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		public void add_MouseDown(_INCTFlatSlider2Events_MouseDownEventHandler handler) {
			Monitor.Enter(this);
			try {
				// Covers both the very first add and an add that follows removal of the last
				// helper.
				if (m_ConnectionPoint == null) {
					Init();
				}
				// A new helper is made even for a handler that was already added, so adding one
				// handler twice yields two cookies, and it must be removed twice.
				_INCTFlatSlider2Events_SinkHelper helper = new _INCTFlatSlider2Events_SinkHelper();
				int cookie = 0;
				// Unadvise accepts only this cookie, so it is kept on the helper. If Advise
				// throws, the helper is never added to the list.
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseDownDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_MouseDown(_INCTFlatSlider2Events_MouseDownEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					// cnt is read before any removal. With 3 helpers and a match, one is removed,
					// 2 stay and the loop breaks. With cnt 1 the list is now empty, so the
					// connection point is released.
					if (index < cnt) {
						do {
							_INCTFlatSlider2Events_SinkHelper helper = (_INCTFlatSlider2Events_SinkHelper)m_aEventSinkHelpers[index];
							// Only helpers whose mouse-down field is set can match.
							// Delegate.Equals compares target and method, so a newly built
							// delegate for the same method still matches. Only the first match is
							// removed, and a handler that is not found changes nothing.
							if ((helper.m_MouseDownDelegate != null) && helper.m_MouseDownDelegate.Equals(handler)) {
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);
								if (cnt > 1) {
									break;
								}
								// Releasing the connection point and nulling both fields makes the
								// next add call Init for a new connection point and list.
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
		public void add_MouseUp(_INCTFlatSlider2Events_MouseUpEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				// The same steps as add_MouseDown, but the handler goes into the mouse-up field.
				_INCTFlatSlider2Events_SinkHelper helper = new _INCTFlatSlider2Events_SinkHelper();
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
		public void remove_MouseUp(_INCTFlatSlider2Events_MouseUpEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTFlatSlider2Events_SinkHelper helper = (_INCTFlatSlider2Events_SinkHelper)m_aEventSinkHelpers[index];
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
		public void add_ValueChange(_INCTFlatSlider2Events_ValueChangeEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				_INCTFlatSlider2Events_SinkHelper helper = new _INCTFlatSlider2Events_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ValueChangeDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_ValueChange(_INCTFlatSlider2Events_ValueChangeEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTFlatSlider2Events_SinkHelper helper = (_INCTFlatSlider2Events_SinkHelper)m_aEventSinkHelpers[index];
							// Helpers added for other events leave this field null, so they are
							// skipped.
							if ((helper.m_ValueChangeDelegate != null) && helper.m_ValueChangeDelegate.Equals(handler)) {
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
		/// Only casts and stores the container, and nothing is looked up until the first add. An
		/// object that does not implement IConnectionPointContainer makes the cast throw
		/// InvalidCastException.
		/// </summary>
		public _INCTFlatSlider2Events_EventProvider(object pContainer) : base() {
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pContainer;
		}
		/// <summary>
		/// These explicit implementations send += and -= on the interface events through the locked
		/// add_ and remove_ methods above.
		/// </summary>
		event _INCTFlatSlider2Events_MouseDownEventHandler _INCTFlatSlider2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
		event _INCTFlatSlider2Events_MouseUpEventHandler _INCTFlatSlider2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
		event _INCTFlatSlider2Events_ValueChangeEventHandler _INCTFlatSlider2Events_Event.ValueChange { add { add_ValueChange(value); } remove { remove_ValueChange(value); } }
		
		/// <summary>
		/// Unadvises every sink still subscribed and releases the connection point. Dispose runs
		/// it at once; otherwise the collector does.
		/// </summary>
		~_INCTFlatSlider2Events_EventProvider() {
			Monitor.Enter(this);
			// Any exception thrown inside is caught and dropped, so none leaves the finalizer.
			try {
				// A null connection point means nothing was added, or the last remove already
				// released it.
				if (m_ConnectionPoint != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTFlatSlider2Events_SinkHelper helper = (_INCTFlatSlider2Events_SinkHelper)m_aEventSinkHelpers[index];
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
			 // Invoking Object.Finalize through reflection dispatches to the finalizer above, so
			 // cleanup runs now. SuppressFinalize then stops the collector from running it again.
			 typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			 System.GC.SuppressFinalize(this);
		}
	}
}
