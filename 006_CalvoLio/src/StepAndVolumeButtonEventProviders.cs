/*
 * Connects three COM event interfaces to .NET delegates: one for a step button and two for volume
 * buttons. Each provider class wraps a COM object's connection-point container. On the first
 * subscription it looks up one connection point for its event interface and advises a separate
 * sink helper for each handler added. The helpers and their cookies share one list across all of
 * that provider's events. Removing a handler unadvises its helper, and removing the last one
 * releases the connection point so that the next add looks it up again. Add, remove and cleanup
 * all run under a lock on the provider instance, and Dispose runs the finalizer's
 * unadvise-and-release path at once.
 */
using System;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
namespace CalvoLio {
internal sealed partial class _INCTStepButton2Events_EventProvider : _INCTStepButton2Events_Event , IDisposable
{
    /// <summary>
    /// The COM object given to the constructor, seen as a connection-point container; only Init
    /// uses it, to look up the event connection point.
    /// </summary>
    private IConnectionPointContainer m_ConnectionPointContainer ;
    /// <summary>
    /// Holds one sink helper per subscribed handler across all four events, each carrying its own
    /// Advise cookie. It is null before the first add and again after the last handler is removed.
    /// </summary>
    private ArrayList m_aEventSinkHelpers ;
    /// <summary>
    /// Null until the first add and again after the last removal, which is how the add methods know
    /// to call Init. Init turns the byte table into the event interface's GUID, asks the container
    /// for that connection point, and starts an empty helper list. Its callers already hold the
    /// lock.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint ;     private void Init ()
    {
        IConnectionPoint tmp ;
        System.Guid guid ;
        // The sixteen bytes go to the Guid byte-array constructor in order; the resulting GUID
        // must match the source interface the COM object exposes, or no connection point is found.
        guid = (new System.Guid(new byte[]{
        0xA5,0x40,0xE8,0x0F,0xA9,0xEE,0x3D,0x43,0x97,0xC4,0x2F,0x15,0x91,0xCE,0xD5,0x2A
        })) ;
        tmp = null ;
        // The container's answer is written to the field below only after this call returns.
        m_ConnectionPointContainer.FindConnectionPoint (ref guid, out tmp) ;
        m_ConnectionPoint = tmp ;
        // A new, empty list each time Init runs; a previous list was only dropped once its last
        // helper had been removed.
        m_aEventSinkHelpers = new ArrayList () ;
    }     public void add_MouseClick (_INCTStepButton2Events_MouseClickEventHandler handler)
    {
        // Locks on the provider itself so that add, remove and the finalizer body never interleave
        // on the shared list and connection point.
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTStepButton2Events_SinkHelper helper ;
            int cookie ;
            // This is the first subscription to any of the four events, or the first since every
            // handler was removed, so the connection point is looked up now.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            // Every handler gets its own helper and its own Advise call, so adding the same
            // delegate twice creates two connections that must each be removed.
            helper = (new _INCTStepButton2Events_SinkHelper()) ;
            cookie = (0) ;
            // Advise returns the connection cookie in cookie. If Advise throws, the helper is
            // never listed and finally still releases the lock.
            m_ConnectionPoint.Advise (helper, out cookie) ;
            // Kept on the helper so that remove can Unadvise exactly this connection.
            helper.m_dwCookie = (cookie) ;
            // Only the MouseClick slot is set here; remove relies on the other delegate slots
            // being unset when it skips helpers that belong to other events.
            helper.m_MouseClickDelegate = (handler) ;
            // The helper is listed only after Advise has succeeded and its cookie is stored.
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    /// <summary>
    /// Detaches the first helper whose MouseClick delegate equals handler, found by a linear scan
    /// of the shared list.
    /// </summary>
    public void remove_MouseClick (_INCTStepButton2Events_MouseClickEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // The list is null when nothing was ever added or the last handler is already gone;
            // removal then does nothing. A handler that was never added also leaves everything
            // unchanged.
            if (m_aEventSinkHelpers != null)
            {
                // Read before any removal; this is the size that decides below whether the helper
                // was the last one.
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTStepButton2Events_SinkHelper helper ;
                    helper = (((_INCTStepButton2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Helpers advised for other events carry no MouseClick delegate and are passed
                    // over. Delegate Equals compares target and method, so a new delegate built
                    // for the same method and object still matches.
                    if (helper.m_MouseClickDelegate != null && helper.m_MouseClickDelegate.Equals (handler))
                    {
                        // The helper leaves the list before Unadvise, and the break after this
                        // block keeps the loop from reading past the shortened list.
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // count is the size before RemoveAt, so 1 means the list is now empty.
                        // With two handlers, the first removal sees 2 and keeps the connection;
                        // the second sees 1 and drops it.
                        if (count == (1))
                        {
                            // Drops this provider's hold on the COM connection point; nulling both
                            // fields afterwards makes the next add run Init again.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_MouseDown (_INCTStepButton2Events_MouseDownEventHandler handler)
    {
        // Takes the same lock as every other add and remove, because all four events share one
        // list and one connection point.
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTStepButton2Events_SinkHelper helper ;
            int cookie ;
            // A connection set up earlier by a MouseClick, MouseUp or ValueChange subscription is
            // reused here.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            // The new helper is advised before anything is stored on it.
            helper = (new _INCTStepButton2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // Only the MouseDown slot is filled, which keeps this helper out of the removal scans
            // for the other three events.
            helper.m_MouseDownDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_MouseDown (_INCTStepButton2Events_MouseDownEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // Nothing to detach before the first add or after the list was emptied.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTStepButton2Events_SinkHelper helper ;
                    helper = (((_INCTStepButton2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Only helpers holding a MouseDown delegate equal to handler qualify; the
                    // first match ends the scan, so one duplicate subscription is removed per
                    // call.
                    if (helper.m_MouseDownDelegate != null && helper.m_MouseDownDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // The last helper of any event, not just of MouseDown: the shared
                        // connection point stays alive while any handler of the four events
                        // remains.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_MouseUp (_INCTStepButton2Events_MouseUpEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTStepButton2Events_SinkHelper helper ;
            int cookie ;
            // Init runs here only if no handler of any event is currently attached.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            helper = (new _INCTStepButton2Events_SinkHelper()) ;
            cookie = (0) ;
            // Advise returns this subscription's cookie.
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // The delegate is stored only after Advise returned, so the list never holds a helper
            // without a cookie.
            helper.m_MouseUpDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_MouseUp (_INCTStepButton2Events_MouseUpEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // Guards removal before any add, and removal after the last handler has gone.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTStepButton2Events_SinkHelper helper ;
                    helper = (((_INCTStepButton2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Matches by delegate equality on the MouseUp slot only.
                    if (helper.m_MouseUpDelegate != null && helper.m_MouseUpDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // Released only when this removal empties the list; other events' handlers
                        // keep the connection open.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_ValueChange (_INCTStepButton2Events_ValueChangeEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTStepButton2Events_SinkHelper helper ;
            int cookie ;
            // The connection point is looked up lazily, at the first subscription after
            // construction or after a full teardown.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            helper = (new _INCTStepButton2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // A helper serves exactly one event; here that event is ValueChange.
            helper.m_ValueChangeDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_ValueChange (_INCTStepButton2Events_ValueChangeEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // The scan is skipped entirely when no handlers remain.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTStepButton2Events_SinkHelper helper ;
                    helper = (((_INCTStepButton2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Helpers for the mouse events have no ValueChange delegate and are passed
                    // over.
                    if (helper.m_ValueChangeDelegate != null && helper.m_ValueChangeDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // With count 3, removing one ValueChange handler leaves 2 helpers and
                        // keeps the connection point; it is released only when count was 1.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public _INCTStepButton2Events_EventProvider (System.Object container)
    {
        // The cast throws InvalidCastException if container does not implement
        // IConnectionPointContainer. No connection is made until a handler is added.
        m_ConnectionPointContainer = ((IConnectionPointContainer)container) ;
    }
    /// <summary>
    /// These explicit interface events forward to the public add_ and remove_ methods, so
    /// subscribing through the interface or calling those methods directly behaves the same.
    /// </summary>
    event _INCTStepButton2Events_MouseClickEventHandler _INCTStepButton2Events_Event.MouseClick { add { add_MouseClick(value); } remove { remove_MouseClick(value); } }
    event _INCTStepButton2Events_MouseDownEventHandler _INCTStepButton2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
    event _INCTStepButton2Events_MouseUpEventHandler _INCTStepButton2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
    event _INCTStepButton2Events_ValueChangeEventHandler _INCTStepButton2Events_Event.ValueChange { add { add_ValueChange(value); } remove { remove_ValueChange(value); } }
    
    ~_INCTStepButton2Events_EventProvider ()
    {
        // Unadvises every sink still subscribed and releases the connection point. Dispose runs
        // this at once; otherwise the collector does.
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            if (m_ConnectionPoint != null)
            {
                // The list is set whenever the connection point is, because Init sets both and
                // remove clears both together.
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTStepButton2Events_SinkHelper helper ;
                    helper = (((_INCTStepButton2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Each listed helper's cookie is unadvised; neither the list nor the fields
                    // are cleared here.
                    m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                }
                // One release for the connection point, after all of its sinks have been
                // unadvised.
                System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
            }
        }
        catch (System.Exception)
        {
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    
    public void Dispose ()
    {
        // Finalize is protected on object, so it is reached through reflection; the virtual call
        // runs this class's destructor body, which unadvises the helpers and releases the
        // connection point.
        typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null) ;
        // The cleanup has already run, so the collector is told not to run it a second time.
        System.GC.SuppressFinalize (this) ;
    }
}

} // namespace CalvoLio 
namespace CalvoLio {
internal sealed partial class _INCTVolumeButtonB2Events_EventProvider : _INCTVolumeButtonB2Events_Event , IDisposable
{
    /// <summary>
    /// The container passed to the constructor; Init queries it for the connection point of the
    /// volume button B event interface.
    /// </summary>
    private IConnectionPointContainer m_ConnectionPointContainer ;
    /// <summary>
    /// Sink helpers for the three events MouseUp, MouseDown and ValueChange share this list; it
    /// exists only while a connection point is held.
    /// </summary>
    private ArrayList m_aEventSinkHelpers ;
    /// <summary>
    /// Set by Init on the first add and cleared when the last handler goes. Init resolves the GUID
    /// from the bytes below, finds the connection point through the container, and starts an empty
    /// helper list.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint ;     private void Init ()
    {
        IConnectionPoint tmp ;
        System.Guid guid ;
        // These bytes must give the GUID of the event interface this control sources; they are
        // used exactly as written.
        guid = (new System.Guid(new byte[]{
        0x9B,0x00,0x20,0xA1,0x53,0x4F,0x2E,0x4A,0xA1,0x6E,0x71,0x86,0x28,0x67,0xF2,0x51
        })) ;
        tmp = null ;
        m_ConnectionPointContainer.FindConnectionPoint (ref guid, out tmp) ;
        m_ConnectionPoint = tmp ;
        // Always starts empty, since the list is only dropped after its last helper is removed.
        m_aEventSinkHelpers = new ArrayList () ;
    }     public void add_MouseUp (_INCTVolumeButtonB2Events_MouseUpEventHandler handler)
    {
        // One lock, held on the provider instance, guards the list and the connection point for
        // all three events.
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTVolumeButtonB2Events_SinkHelper helper ;
            int cookie ;
            // Lazy lookup: there is no connection point yet, or the previous one was released when
            // the last handler was removed.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            // One helper and one Advise call per added handler; adding the same delegate twice
            // needs two removals.
            helper = (new _INCTVolumeButtonB2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // Only MouseUp is set on this helper.
            helper.m_MouseUpDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_MouseUp (_INCTVolumeButtonB2Events_MouseUpEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // Returns quietly when no handlers are attached.
            if (m_aEventSinkHelpers != null)
            {
                // Captured before RemoveAt, so it still counts the helper about to be removed.
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonB2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonB2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Unrelated helpers have a null MouseUp slot; delegates are compared by
                    // Equals, not by reference.
                    if (helper.m_MouseUpDelegate != null && helper.m_MouseUpDelegate.Equals (handler))
                    {
                        // The list shrinks first, then the COM side is told to stop calling this
                        // sink.
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // True only if this helper was the last of all three events; the shared
                        // connection point is released and both fields are nulled for the next
                        // Init.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_MouseDown (_INCTVolumeButtonB2Events_MouseDownEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTVolumeButtonB2Events_SinkHelper helper ;
            int cookie ;
            // Reuses the connection point when another event already has a handler.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            helper = (new _INCTVolumeButtonB2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // Only MouseDown is set on this helper, so it matches in remove_MouseDown and nowhere
            // else.
            helper.m_MouseDownDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_MouseDown (_INCTVolumeButtonB2Events_MouseDownEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // A null list means the connection point was never obtained or was already released.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonB2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonB2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Stops at the first equal MouseDown delegate, removing one subscription per
                    // call.
                    if (helper.m_MouseDownDelegate != null && helper.m_MouseDownDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // Handlers still attached to MouseUp or ValueChange keep count above 1 and
                        // the connection alive.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_ValueChange (_INCTVolumeButtonB2Events_ValueChangeEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTVolumeButtonB2Events_SinkHelper helper ;
            int cookie ;
            if (m_ConnectionPoint == null)
            {
                // Init runs only when there is no live connection point.
                Init () ;
            }
            helper = (new _INCTVolumeButtonB2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // Only the ValueChange slot is set on this helper.
            helper.m_ValueChangeDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_ValueChange (_INCTVolumeButtonB2Events_ValueChangeEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonB2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonB2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Skips helpers whose ValueChange slot is empty, which includes all the
                    // mouse-event helpers.
                    if (helper.m_ValueChangeDelegate != null && helper.m_ValueChangeDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // The list held only this helper; after it is removed nothing references
                        // the connection point, so it is released.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public _INCTVolumeButtonB2Events_EventProvider (System.Object container)
    {
        // Only stores the container, viewed through the connection-point interface; lookup waits
        // for the first handler.
        m_ConnectionPointContainer = ((IConnectionPointContainer)container) ;
    }
    /// <summary>
    /// Three events are forwarded, to the matching add_ and remove_ methods.
    /// </summary>
    event _INCTVolumeButtonB2Events_MouseUpEventHandler _INCTVolumeButtonB2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
    event _INCTVolumeButtonB2Events_MouseDownEventHandler _INCTVolumeButtonB2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
    event _INCTVolumeButtonB2Events_ValueChangeEventHandler _INCTVolumeButtonB2Events_Event.ValueChange { add { add_ValueChange(value); } remove { remove_ValueChange(value); } }
    
    ~_INCTVolumeButtonB2Events_EventProvider ()
    {
        // Unadvises every sink still subscribed and releases the connection point. Dispose runs
        // this at once; otherwise the collector does.
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            if (m_ConnectionPoint != null)
            {
                // The list is present because the connection point was checked just above and the
                // two are set and cleared together.
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonB2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonB2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Cancels each remaining subscription by its stored cookie.
                    m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                }
                // After every sink is unadvised, this provider lets go of the connection point.
                System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
            }
        }
        catch (System.Exception)
        {
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    
    public void Dispose ()
    {
        // Runs the destructor body now through reflection, because Finalize is not callable
        // directly.
        typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null) ;
        // Prevents a second run of the same cleanup by the collector.
        System.GC.SuppressFinalize (this) ;
    }
}

} // namespace CalvoLio 
namespace CalvoLio {
internal sealed partial class _INCTVolumeButtonA2Events_EventProvider : _INCTVolumeButtonA2Events_Event , IDisposable
{
    /// <summary>
    /// The container wrapped by this provider, queried only inside Init.
    /// </summary>
    private IConnectionPointContainer m_ConnectionPointContainer ;
    /// <summary>
    /// Sink helpers for all four events of the volume button A interface, in the order they were
    /// added; null when no handler is attached.
    /// </summary>
    private ArrayList m_aEventSinkHelpers ;
    /// <summary>
    /// Non-null only between the first add and the last removal. Init computes the GUID, looks up
    /// the matching connection point, and creates the empty helper list that the add methods append
    /// to.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint ;     private void Init ()
    {
        IConnectionPoint tmp ;
        System.Guid guid ;
        // The byte table fixes the event interface GUID requested from the container.
        guid = (new System.Guid(new byte[]{
        0xD7,0x07,0xB7,0x28,0xB6,0x41,0x29,0x46,0xB7,0x89,0x2D,0xF8,0x54,0x6B,0xB4,0xD0
        })) ;
        tmp = null ;
        m_ConnectionPointContainer.FindConnectionPoint (ref guid, out tmp) ;
        m_ConnectionPoint = tmp ;
        // A new list for each connection point obtained.
        m_aEventSinkHelpers = new ArrayList () ;
    }     public void add_MouseClick (_INCTVolumeButtonA2Events_MouseClickEventHandler handler)
    {
        // Serialises this add against every other add, remove and the finalizer body on this
        // instance.
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTVolumeButtonA2Events_SinkHelper helper ;
            int cookie ;
            // Looked up on demand, so a provider that never gets a handler never touches the
            // connection point.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            helper = (new _INCTVolumeButtonA2Events_SinkHelper()) ;
            cookie = (0) ;
            // Subscribes this one helper; the cookie comes back through the out parameter.
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // The helper carries only the MouseClick delegate.
            helper.m_MouseClickDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_MouseClick (_INCTVolumeButtonA2Events_MouseClickEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // No list means there is nothing to detach, whichever handler is passed.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonA2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonA2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // First helper with an equal MouseClick delegate; others, including ones for
                    // the other three events, are left as they are.
                    if (helper.m_MouseClickDelegate != null && helper.m_MouseClickDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // Equal to 1 only when this removal empties the shared list, which
                        // triggers release of the connection point.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_MouseDown (_INCTVolumeButtonA2Events_MouseDownEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTVolumeButtonA2Events_SinkHelper helper ;
            int cookie ;
            // Another event's subscription may already have set up the connection point; it is
            // reused.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            helper = (new _INCTVolumeButtonA2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // A MouseDown-only helper.
            helper.m_MouseDownDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_MouseDown (_INCTVolumeButtonA2Events_MouseDownEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // Removal is a no-op before any add.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonA2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonA2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Duplicate MouseDown subscriptions are removed one per call, earliest first.
                    if (helper.m_MouseDownDelegate != null && helper.m_MouseDownDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // The release happens only on the last helper overall.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_MouseUp (_INCTVolumeButtonA2Events_MouseUpEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTVolumeButtonA2Events_SinkHelper helper ;
            int cookie ;
            // Init runs on the first subscription and again after a full teardown.
            if (m_ConnectionPoint == null)
            {
                Init () ;
            }
            helper = (new _INCTVolumeButtonA2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // A helper dedicated to MouseUp.
            helper.m_MouseUpDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_MouseUp (_INCTVolumeButtonA2Events_MouseUpEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // An emptied or never-created list ends the call with no effect.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonA2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonA2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Matching is by delegate equality on the MouseUp slot.
                    if (helper.m_MouseUpDelegate != null && helper.m_MouseUpDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // With a MouseClick handler still attached, count is at least 2 here and
                        // the connection stays.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public void add_ValueChange (_INCTVolumeButtonA2Events_ValueChangeEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            _INCTVolumeButtonA2Events_SinkHelper helper ;
            int cookie ;
            if (m_ConnectionPoint == null)
            {
                // Creates the connection point and list if no handler is currently attached.
                Init () ;
            }
            helper = (new _INCTVolumeButtonA2Events_SinkHelper()) ;
            cookie = (0) ;
            m_ConnectionPoint.Advise (helper, out cookie) ;
            helper.m_dwCookie = (cookie) ;
            // A helper dedicated to ValueChange.
            helper.m_ValueChangeDelegate = (handler) ;
            m_aEventSinkHelpers.Add (helper) ;
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    public void remove_ValueChange (_INCTVolumeButtonA2Events_ValueChangeEventHandler handler)
    {
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            // No helpers means no work.
            if (m_aEventSinkHelpers != null)
            {
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonA2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonA2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // The first equal ValueChange delegate ends the search.
                    if (helper.m_ValueChangeDelegate != null && helper.m_ValueChangeDelegate.Equals (handler))
                    {
                        m_aEventSinkHelpers.RemoveAt (i) ;
                        m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                        // An empty list after this removal means the connection point is released
                        // and the next add starts again from Init.
                        if (count == (1))
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
                            m_ConnectionPoint = null ;
                            m_aEventSinkHelpers = null ;
                        }
                        break ;
                    }
                }
            }
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }     public _INCTVolumeButtonA2Events_EventProvider (System.Object container)
    {
        // Throws on the cast if container lacks the connection-point interface; no COM calls are
        // made here.
        m_ConnectionPointContainer = ((IConnectionPointContainer)container) ;
    }
    /// <summary>
    /// The four interface events map one-to-one onto the public add_ and remove_ methods.
    /// </summary>
    event _INCTVolumeButtonA2Events_MouseClickEventHandler _INCTVolumeButtonA2Events_Event.MouseClick { add { add_MouseClick(value); } remove { remove_MouseClick(value); } }
    event _INCTVolumeButtonA2Events_MouseDownEventHandler _INCTVolumeButtonA2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
    event _INCTVolumeButtonA2Events_MouseUpEventHandler _INCTVolumeButtonA2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
    event _INCTVolumeButtonA2Events_ValueChangeEventHandler _INCTVolumeButtonA2Events_Event.ValueChange { add { add_ValueChange(value); } remove { remove_ValueChange(value); } }
    
    ~_INCTVolumeButtonA2Events_EventProvider ()
    {
        // Unadvises every sink still subscribed and releases the connection point. Dispose runs
        // this at once; otherwise the collector does.
        System.Threading.Monitor.Enter (this) ;
        try
        {
            int count ;
            int i ;
            if (m_ConnectionPoint != null)
            {
                // The list is non-null whenever the connection point is.
                count = (m_aEventSinkHelpers.Count) ;
                for (i = (0) ; i < count ; i++)
                {
                    _INCTVolumeButtonA2Events_SinkHelper helper ;
                    helper = (((_INCTVolumeButtonA2Events_SinkHelper)(m_aEventSinkHelpers[i]))) ;
                    // Unadvises every helper still listed, whatever its event.
                    m_ConnectionPoint.Unadvise (helper.m_dwCookie) ;
                }
                // Releases the connection point only after all of its sinks are unadvised.
                System.Runtime.InteropServices.Marshal.ReleaseComObject (m_ConnectionPoint) ;
            }
        }
        catch (System.Exception)
        {
        }
        finally
        {
            {
                System.Threading.Monitor.Exit (this) ;
            }
        }
    }
    
    public void Dispose ()
    {
        // The protected Finalize is reached through reflection so that cleanup happens now instead
        // of at collection.
        typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null) ;
        // Marks the object so the collector skips the destructor that has just run.
        System.GC.SuppressFinalize (this) ;
    }
}

} // namespace CalvoLio
