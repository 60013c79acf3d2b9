/*
 * Connects a COM object's outgoing event interface to .NET delegates for value change, mouse up
 * and mouse down. The constructor stores the object as a connection point container. Init runs
 * when an add finds no live connection point, looks one up and starts an empty list. Each add
 * advises a new sink helper and records its cookie and handler. Each remove unadvises the first
 * helper holding an equal delegate. Removing the last helper releases the connection point and
 * nulls both fields, so the cycle can begin again. The finalizer, also run early by Dispose,
 * unadvises any remaining helpers under the same lock that every add and remove takes.
 */
using System;
using System.Diagnostics;
using System.Threading;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security.Permissions;
namespace CalvoLio {
	// Event provider class for _INCTSliderA2Events
	[ComVisible(false), DebuggerNonUserCode()]
	internal sealed partial class _INCTSliderA2Events_EventProvider : _INCTSliderA2Events_Event, IDisposable {
		/// <summary>
		/// Stored once by the constructor and used only in Init.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Null whenever no subscription is live. Otherwise it holds one helper per add that has
		/// not been removed.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Shared by every helper. Its null state drives both the Init call in add and the early
		/// exit in the finalizer.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
		private void Init() {
			IConnectionPoint pConnectionPoint = null;
			// The fixed interface id whose connection point the container is asked for.
			Guid tmp_guid = new System.Guid(new byte[] {0x32,0x39,0x2A,0xB4,0x28,0x85,0xBC,0x43,0xB8,0x88,0xBA,0xB9,0x41,0x68,0xAF,0x91});
			m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out pConnectionPoint);
			m_ConnectionPoint = pConnectionPoint;
			// A new list on each Init, created alongside the new connection point.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		public void add_ValueChange(_INCTSliderA2Events_ValueChangeEventHandler handler) {
			Monitor.Enter(this);
			try {
				// True on the first add, and again after a remove took away the last helper.
				if (m_ConnectionPoint == null) {
					Init();
				}
				// A new helper for every call, so a duplicate add yields a second cookie rather
				// than reusing the first.
				_INCTSliderA2Events_SinkHelper helper = new _INCTSliderA2Events_SinkHelper();
				int cookie = 0;
				// Unadvise needs this cookie later, so it is stored on the helper before the
				// helper joins the list.
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ValueChangeDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_ValueChange(_INCTSliderA2Events_ValueChangeEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					// cnt is taken before RemoveAt. With cnt 2, removing a match leaves one helper
					// and breaks. With cnt 1 nothing is left, so the connection point is released.
					if (index < cnt) {
						do {
							_INCTSliderA2Events_SinkHelper helper = (_INCTSliderA2Events_SinkHelper)m_aEventSinkHelpers[index];
							// Only a helper added through add_ValueChange has this field set.
							// Equals compares target and method, and only the first equal entry is
							// removed.
							if ((helper.m_ValueChangeDelegate != null) && helper.m_ValueChangeDelegate.Equals(handler)) {
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);
								if (cnt > 1) {
									break;
								}
								// Releasing and nulling both fields lets the next add build a
								// fresh connection point and list through Init.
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
		public void add_MouseUp(_INCTSliderA2Events_MouseUpEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				_INCTSliderA2Events_SinkHelper helper = new _INCTSliderA2Events_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				// Same steps as add_ValueChange, with the handler placed in the mouse-up field.
				helper.m_MouseUpDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_MouseUp(_INCTSliderA2Events_MouseUpEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTSliderA2Events_SinkHelper helper = (_INCTSliderA2Events_SinkHelper)m_aEventSinkHelpers[index];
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
		public void add_MouseDown(_INCTSliderA2Events_MouseDownEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				_INCTSliderA2Events_SinkHelper helper = new _INCTSliderA2Events_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseDownDelegate = handler;
				m_aEventSinkHelpers.Add(helper);
			}
			finally {
				 Monitor.Exit(this);
			}
		}
		public void remove_MouseDown(_INCTSliderA2Events_MouseDownEventHandler handler) {
			Monitor.Enter(this);
			try {
				if (m_aEventSinkHelpers != null) {
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTSliderA2Events_SinkHelper helper = (_INCTSliderA2Events_SinkHelper)m_aEventSinkHelpers[index];
							// Mouse-down handlers are matched only against the mouse-down field. A
							// handler that was never added leaves the list unchanged.
							if ((helper.m_MouseDownDelegate != null) && helper.m_MouseDownDelegate.Equals(handler)) {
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
		/// Only casts and stores the container. An object without IConnectionPointContainer makes
		/// the cast throw InvalidCastException.
		/// </summary>
		public _INCTSliderA2Events_EventProvider(object pContainer) : base() {
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pContainer;
		}
		/// <summary>
		/// These explicit event implementations forward to the add_ and remove_ methods, so
		/// interface subscriptions take the same lock.
		/// </summary>
		event _INCTSliderA2Events_ValueChangeEventHandler _INCTSliderA2Events_Event.ValueChange { add { add_ValueChange(value); } remove { remove_ValueChange(value); } }
		event _INCTSliderA2Events_MouseUpEventHandler _INCTSliderA2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
		event _INCTSliderA2Events_MouseDownEventHandler _INCTSliderA2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
		
		/// <summary>
		/// Unadvises every sink still subscribed and releases the connection point. Dispose runs
		/// it at once; otherwise the collector does.
		/// </summary>
		~_INCTSliderA2Events_EventProvider() {
			Monitor.Enter(this);
			// Any exception raised inside is caught and dropped, so none escapes the finalizer or
			// Dispose.
			try {
				if (m_ConnectionPoint != null) {
					// A non-null connection point implies a non-null list, since Init sets both
					// and the last remove clears both.
					int cnt = m_aEventSinkHelpers.Count;
					int index = 0;
					if (index < cnt) {
						do {
							_INCTSliderA2Events_SinkHelper helper = (_INCTSliderA2Events_SinkHelper)m_aEventSinkHelpers[index];
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							index++;
						} while (index < cnt);
					}
					// The connection point is released once every remaining cookie has been
					// unadvised. The fields themselves are left unchanged.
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
			 // Invoking Object.Finalize through reflection reaches the finalizer above and runs
			 // the cleanup now. SuppressFinalize then stops the collector from repeating it.
			 typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			 System.GC.SuppressFinalize(this);
		}
	}
}
