/*
 * Bridges COM connection-point events to .NET delegates for four event interfaces, with one
 * provider class per interface, each following the same scheme. A provider stores the
 * IConnectionPointContainer it is built with and connects lazily. The first handler added looks up
 * a single connection point by interface ID, and each handler then gets its own sink helper,
 * advised separately and kept with its cookie in one list shared by all of that provider's events.
 * Removing a handler finds its helper and unadvises it; once the last helper is gone, the
 * connection point is released so that a later add starts over. Subscription changes and teardown
 * all lock on the provider instance, and Dispose runs the finalizer's teardown at once.
 */
namespace CalvoLio
{
    /// <summary>
    /// Exposes MouseDown, MouseUp and ValueChange as .NET events. Subscribing to any of them
    /// advises a sink helper on the same connection point, so the helper list mixes all three kinds
    /// of subscription.
    /// </summary>
    internal sealed class _INCTEqualizer2Events_EventProvider : _INCTEqualizer2Events_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor and used only by Init to look up the connection point;
        /// nothing in this class releases it.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one helper per live subscription, in subscription order. Init creates it, and it
        /// is set back to null together with m_ConnectionPoint when the last subscription is
        /// removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last remove; the add methods test it to
        /// decide whether Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called only from the add methods, while the lock is held and m_ConnectionPoint is null,
        /// so each call starts a fresh connection with an empty helper list.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // The Guid built from these 16 bytes is the ID of the outgoing interface whose
            // connection point FindConnectionPoint looks up.
            System.Guid tempGuid = new System.Guid(new byte[] {
                        47, 
                        203, 
                        10, 
                        232, 
                        134, 
                        252, 
                        34, 
                        66, 
                        132, 
                        34, 
                        129, 
                        197, 
                        236, 
                        111, 
                        240, 
                        100});
            // The ComTypes signature returns no HRESULT, so a failure comes back as an exception
            // and leaves both fields unchanged; the caller's finally still releases the lock.
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // Any earlier list was dropped when the last subscription was removed, so a new one is
            // needed before helpers can be added.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call makes its own advise, so adding the same delegate twice gives two helpers with
        /// two cookies, and two removes are needed to undo it.
        /// </summary>
        public void add_MouseDown(_INCTEqualizer2Events_MouseDownEventHandler remoteDelegate)
        {
            // All add, remove and finalizer bodies lock on this instance, so the check-then-Init
            // step and the list edits cannot interleave across threads.
            System.Threading.Monitor.Enter(this);
            try
            {
                // True on the first subscription, or after a remove has released the connection
                // point.
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                // Only the MouseDown field of this helper is filled in, which is how the remove
                // methods for the other events tell their helpers apart.
                _INCTEqualizer2Events_SinkHelper tempSinkHelper = new _INCTEqualizer2Events_SinkHelper();
                int tempCookie = 0;
                // Advise registers the helper as the sink. If it throws, nothing is added to the
                // list, but a connection point that Init has just fetched stays in place.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                // The cookie is kept on the helper because Unadvise needs it to drop exactly this
                // connection.
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseDownDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one subscription: the first helper, in list order, whose MouseDown
        /// delegate equals the one given. A delegate that was never added leaves everything as it
        /// is.
        /// </summary>
        public void remove_MouseDown(_INCTEqualizer2Events_MouseDownEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null before any subscription or after the last one was removed, in which case
                // there is nothing to undo.
                if ((this.m_aEventSinkHelpers != null))
                {
                    // Counted before the removal, so the check below can tell whether this helper
                    // was the only one left.
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTEqualizer2Events_SinkHelper tempSinkHelper = ((_INCTEqualizer2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Helpers made for MouseUp or ValueChange have a null MouseDown field and
                        // are skipped. Delegate Equals compares type, target and method, so a new
                        // delegate built over the same method and target still matches.
                        if (((tempSinkHelper.m_MouseDownDelegate != null) 
                                    && tempSinkHelper.m_MouseDownDelegate.Equals(remoteDelegate)))
                        {
                            // Removing an item inside the loop does no harm because the loop
                            // breaks right afterwards, so the shifted indices are never read.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Uses the cookie stored at add time; since the list entry is already
                            // gone, the finalizer will not unadvise this helper again.
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            // Example: with one MouseDown and one ValueChange helper, tempCount is
                            // 2, so removing MouseDown keeps the connection point for ValueChange.
                            // Removing ValueChange later sees tempCount 1 and falls through to the
                            // release.
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            // With no helpers left, the runtime wrapper is released and both
                            // fields are cleared, so the next add goes through Init again and gets
                            // a new connection point and a new list.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void add_MouseUp(_INCTEqualizer2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTEqualizer2Events_SinkHelper tempSinkHelper = new _INCTEqualizer2Events_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseUpDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_MouseUp(_INCTEqualizer2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTEqualizer2Events_SinkHelper tempSinkHelper = ((_INCTEqualizer2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_MouseUpDelegate != null) 
                                    && tempSinkHelper.m_MouseUpDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void add_ValueChange(_INCTEqualizer2Events_ValueChangeEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTEqualizer2Events_SinkHelper tempSinkHelper = new _INCTEqualizer2Events_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ValueChangeDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_ValueChange(_INCTEqualizer2Events_ValueChangeEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTEqualizer2Events_SinkHelper tempSinkHelper = ((_INCTEqualizer2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_ValueChangeDelegate != null) 
                                    && tempSinkHelper.m_ValueChangeDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only stores the container; no connection point is looked up until a handler is added.
        /// The cast throws InvalidCastException if container does not implement
        /// IConnectionPointContainer.
        /// </summary>
        public _INCTEqualizer2Events_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// These explicit interface events route += and -= on _INCTEqualizer2Events_Event to the
        /// public add_ and remove_ methods, which callers can also call directly.
        /// </summary>
        event _INCTEqualizer2Events_MouseDownEventHandler _INCTEqualizer2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event _INCTEqualizer2Events_MouseUpEventHandler _INCTEqualizer2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event _INCTEqualizer2Events_ValueChangeEventHandler _INCTEqualizer2Events_Event.ValueChange { add { add_ValueChange(value); } remove { remove_ValueChange(value); } }
        
        /// <summary>
        /// Unadvises every sink still subscribed and releases the connection point. Dispose runs
        /// it at once; otherwise the collector does.
        /// </summary>
        ~_INCTEqualizer2Events_EventProvider()
        {
            // Takes the same lock as add and remove, so teardown cannot run while a subscription
            // is changing.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Non-null only while at least one subscription exists, and the helper list is
                // then non-null too, because both are set and cleared together.
                if ((m_ConnectionPoint != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTEqualizer2Events_SinkHelper tempSinkHelper = ((_INCTEqualizer2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Unadvises each remaining helper by its own cookie, covering
                        // subscriptions to all three events.
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                    }
                    // Released only after every sink has been unadvised, since the cookies belong
                    // to this connection point.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                // Any exception from Unadvise or the release is discarded by the empty catch, and
                // the lock is released either way.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Runs the finalizer now, which unadvises every sink still subscribed and releases the
        /// connection point, and keeps the collector from running it again.
        /// </summary>
        public void Dispose()
        {
            // Object.Finalize is protected, so it is found with the NonPublic and Instance flags.
            // Invoke on this instance dispatches virtually to the destructor above and runs its
            // teardown synchronously.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Without this, the collector would later run the same teardown a second time.
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Applies the same connection-point scheme to MouseDown, MouseUp and MouseClick: one
    /// connection point per provider and one sink helper per subscription, all kept in one list.
    /// </summary>
    internal sealed class _INCTFlatButton2Events_EventProvider : _INCTFlatButton2Events_Event, System.IDisposable
    {
        /// <summary>
        /// Stored by the constructor and read only by Init when a connection point has to be looked
        /// up.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds helpers for all three events mixed together; it is null exactly when
        /// m_ConnectionPoint is null.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first handler is added and again after the last one is removed.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Runs only under the lock when no connection point is held, and replaces the helper list
        /// with a new empty one.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // These bytes form the interface ID that is passed to FindConnectionPoint for this
            // provider's event interface.
            System.Guid tempGuid = new System.Guid(new byte[] {
                        100, 
                        139, 
                        252, 
                        153, 
                        247, 
                        186, 
                        201, 
                        77, 
                        162, 
                        84, 
                        225, 
                        249, 
                        64, 
                        147, 
                        97, 
                        117});
            // A failed lookup throws out of the add method, before any field changes.
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Connects lazily on first use, then advises a fresh helper that carries only this
        /// MouseDown delegate and its cookie.
        /// </summary>
        public void add_MouseDown(_INCTFlatButton2Events_MouseDownEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTFlatButton2Events_SinkHelper tempSinkHelper = new _INCTFlatButton2Events_SinkHelper();
                int tempCookie = 0;
                // If Advise throws, the helper is never added, and the finally still releases the
                // lock.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseDownDelegate = remoteDelegate;
                // The list entry is what lets the remove methods and the finalizer find this
                // cookie again.
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A linear search over every helper that stops at the first match, so one call undoes one
        /// subscription.
        /// </summary>
        public void remove_MouseDown(_INCTFlatButton2Events_MouseDownEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTFlatButton2Events_SinkHelper tempSinkHelper = ((_INCTFlatButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // A helper from a MouseUp or MouseClick subscription leaves this field
                        // null and is passed over.
                        if (((tempSinkHelper.m_MouseDownDelegate != null) 
                                    && tempSinkHelper.m_MouseDownDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            // tempCount was read before RemoveAt, so a value above 1 means other
                            // subscriptions still need the connection point.
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            // The last subscription is gone, so the wrapper is released and both
                            // fields are nulled, matching the state of a provider that never
                            // subscribed.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_MouseDown, but the helper records the delegate in its MouseUp field.
        /// </summary>
        public void add_MouseUp(_INCTFlatButton2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTFlatButton2Events_SinkHelper tempSinkHelper = new _INCTFlatButton2Events_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseUpDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches only helpers whose MouseUp field equals the given delegate and leaves all others
        /// in place.
        /// </summary>
        public void remove_MouseUp(_INCTFlatButton2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTFlatButton2Events_SinkHelper tempSinkHelper = ((_INCTFlatButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_MouseUpDelegate != null) 
                                    && tempSinkHelper.m_MouseUpDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// MouseClick subscriptions share the connection point and the helper list with MouseDown
        /// and MouseUp subscriptions.
        /// </summary>
        public void add_MouseClick(_INCTFlatButton2Events_MouseClickEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTFlatButton2Events_SinkHelper tempSinkHelper = new _INCTFlatButton2Events_SinkHelper();
                int tempCookie = 0;
                // The cookie written here is the only handle remove_MouseClick has for ending this
                // connection.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseClickDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Calling this with a delegate that was never added, or after everything was removed,
        /// changes nothing.
        /// </summary>
        public void remove_MouseClick(_INCTFlatButton2Events_MouseClickEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTFlatButton2Events_SinkHelper tempSinkHelper = ((_INCTFlatButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_MouseClickDelegate != null) 
                                    && tempSinkHelper.m_MouseClickDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount > 1))
                            {
                                // Example: three MouseClick subscriptions give tempCount 3;
                                // removing the second removes index 1 and breaks, leaving two
                                // helpers and the connection point in place.
                                break;
                            }
                            // Reached only when the removed helper was the single entry, so no
                            // other sink still depends on this connection point.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Connection work is deferred to the first add; the cast fails with InvalidCastException
        /// for an object without IConnectionPointContainer.
        /// </summary>
        public _INCTFlatButton2Events_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Explicit implementations of _INCTFlatButton2Events_Event, each forwarding to the
        /// matching add_ or remove_ method.
        /// </summary>
        event _INCTFlatButton2Events_MouseDownEventHandler _INCTFlatButton2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event _INCTFlatButton2Events_MouseUpEventHandler _INCTFlatButton2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event _INCTFlatButton2Events_MouseClickEventHandler _INCTFlatButton2Events_Event.MouseClick { add { add_MouseClick(value); } remove { remove_MouseClick(value); } }
        
        /// <summary>
        /// Unadvises every sink still subscribed and releases the connection point. Dispose runs
        /// it at once; otherwise the collector does.
        /// </summary>
        ~_INCTFlatButton2Events_EventProvider()
        {
            // Shares the instance lock with the subscription methods.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Skipped when nothing is subscribed, since the connection point was already
                // released by the last remove or was never fetched.
                if ((m_ConnectionPoint != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTFlatButton2Events_SinkHelper tempSinkHelper = ((_INCTFlatButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Unadvises every helper left in the list, whichever event it was made
                        // for.
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                    }
                    // The wrapper is released after the loop, once no sink refers to it.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                // The empty catch above absorbs failures during teardown, and the lock is always
                // released here.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Runs the finalizer now, which unadvises every sink still subscribed and releases the
        /// connection point, and keeps the collector from running it again.
        /// </summary>
        public void Dispose()
        {
            // Reflection is needed because a destructor cannot be called directly; this runs the
            // teardown above on the calling thread.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Prevents the collector from repeating the unadvise and release later.
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Applies the same scheme to ValueChange, MouseUp and MouseDown, with all subscriptions
    /// sharing one connection point and one helper list.
    /// </summary>
    internal sealed class _INCTSliderB2Events_EventProvider : _INCTSliderB2Events_Event, System.IDisposable
    {
        /// <summary>
        /// Kept from construction and only used to look up the connection point inside Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one helper per subscription across all three events; it is set and cleared
        /// together with m_ConnectionPoint.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// A null value tells the add methods that Init has to run before advising.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point and starts an empty helper list; it runs only when no
        /// connection point is held.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // The Guid formed from these bytes selects which connection point the container
            // returns.
            System.Guid tempGuid = new System.Guid(new byte[] {
                        117, 
                        165, 
                        122, 
                        122, 
                        147, 
                        11, 
                        78, 
                        66, 
                        175, 
                        93, 
                        160, 
                        99, 
                        170, 
                        195, 
                        107, 
                        4});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call advises a new helper holding just this ValueChange delegate, and connects
        /// first if no connection point is held.
        /// </summary>
        public void add_ValueChange(_INCTSliderB2Events_ValueChangeEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTSliderB2Events_SinkHelper tempSinkHelper = new _INCTSliderB2Events_SinkHelper();
                int tempCookie = 0;
                // The helper object itself is passed as the sink; the out cookie identifies this
                // advise for a later Unadvise.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ValueChangeDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Finds the first helper whose ValueChange delegate equals the argument, unadvises it, and
        /// releases the connection point if it was the last helper.
        /// </summary>
        public void remove_ValueChange(_INCTSliderB2Events_ValueChangeEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTSliderB2Events_SinkHelper tempSinkHelper = ((_INCTSliderB2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Helpers made for MouseUp or MouseDown leave this field null and never
                        // match here.
                        if (((tempSinkHelper.m_ValueChangeDelegate != null) 
                                    && tempSinkHelper.m_ValueChangeDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            // A count above 1 before removal means at least one subscription
                            // remains, so the connection point is kept.
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            // With the only helper gone, both fields are reset so that a later add
                            // rebuilds them through Init.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_ValueChange, with the delegate stored in the helper's MouseUp field.
        /// </summary>
        public void add_MouseUp(_INCTSliderB2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTSliderB2Events_SinkHelper tempSinkHelper = new _INCTSliderB2Events_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseUpDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one matching MouseUp subscription at most; a duplicate delegate added twice
        /// needs a second call.
        /// </summary>
        public void remove_MouseUp(_INCTSliderB2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTSliderB2Events_SinkHelper tempSinkHelper = ((_INCTSliderB2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_MouseUpDelegate != null) 
                                    && tempSinkHelper.m_MouseUpDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// MouseDown subscriptions join the same helper list and connection point as the other two
        /// events.
        /// </summary>
        public void add_MouseDown(_INCTSliderB2Events_MouseDownEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTSliderB2Events_SinkHelper tempSinkHelper = new _INCTSliderB2Events_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseDownDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Leaves the state unchanged when the list is null or no helper's MouseDown field equals
        /// the argument.
        /// </summary>
        public void remove_MouseDown(_INCTSliderB2Events_MouseDownEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTSliderB2Events_SinkHelper tempSinkHelper = ((_INCTSliderB2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_MouseDownDelegate != null) 
                                    && tempSinkHelper.m_MouseDownDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            // Example: one ValueChange and one MouseDown helper give tempCount 2,
                            // so removing MouseDown here breaks early and keeps the connection for
                            // ValueChange.
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// No COM call is made here; the container is only cast and stored, and the cast throws
        /// InvalidCastException if the interface is missing.
        /// </summary>
        public _INCTSliderB2Events_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Explicit interface events that forward += and -= on _INCTSliderB2Events_Event to the
        /// add_ and remove_ methods.
        /// </summary>
        event _INCTSliderB2Events_ValueChangeEventHandler _INCTSliderB2Events_Event.ValueChange { add { add_ValueChange(value); } remove { remove_ValueChange(value); } }
        event _INCTSliderB2Events_MouseUpEventHandler _INCTSliderB2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event _INCTSliderB2Events_MouseDownEventHandler _INCTSliderB2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        
        /// <summary>
        /// Unadvises every sink still subscribed and releases the connection point. Dispose runs
        /// it at once; otherwise the collector does.
        /// </summary>
        ~_INCTSliderB2Events_EventProvider()
        {
            // Locks the same instance as the subscription methods, so teardown and subscription
            // changes do not overlap.
            System.Threading.Monitor.Enter(this);
            try
            {
                // When this is non-null the helper list is non-null as well, so the loop below can
                // read it.
                if ((m_ConnectionPoint != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTSliderB2Events_SinkHelper tempSinkHelper = ((_INCTSliderB2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Each leftover subscription is ended by its stored cookie.
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                    }
                    // Released after every sink has been unadvised from it.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                // Exceptions in the teardown are swallowed by the catch, and the lock is released
                // here regardless.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Runs the finalizer now, which unadvises every sink still subscribed and releases the
        /// connection point, and keeps the collector from running it again.
        /// </summary>
        public void Dispose()
        {
            // Runs the destructor through reflection, because C# cannot call it by name.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Stops the collector from finalizing this instance later.
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Applies the same scheme to MouseDown, MouseClick and MouseUp: a lazily fetched connection
    /// point and one advised helper per subscription.
    /// </summary>
    internal sealed class _INCTPlayButton2Events_EventProvider : _INCTPlayButton2Events_Event, System.IDisposable
    {
        /// <summary>
        /// Assigned in the constructor and consulted only by Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One entry per active subscription across all three events, or null when there is none.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Doubles as the flag for whether a connection currently exists.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Fetches the connection point and resets the helper list; the add methods call it only
        /// while the lock is held and no connection point exists.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // These bytes build the interface ID for this provider's connection point lookup.
            System.Guid tempGuid = new System.Guid(new byte[] {
                        141, 
                        86, 
                        209, 
                        134, 
                        140, 
                        247, 
                        104, 
                        74, 
                        165, 
                        94, 
                        254, 
                        233, 
                        184, 
                        79, 
                        183, 
                        56});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Advises a new helper whose only delegate is this MouseDown handler, after connecting if
        /// needed.
        /// </summary>
        public void add_MouseDown(_INCTPlayButton2Events_MouseDownEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTPlayButton2Events_SinkHelper tempSinkHelper = new _INCTPlayButton2Events_SinkHelper();
                int tempCookie = 0;
                // Each subscription gets its own cookie, even for a delegate already added.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseDownDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Undoes the first MouseDown subscription whose delegate is equal to the argument.
        /// </summary>
        public void remove_MouseDown(_INCTPlayButton2Events_MouseDownEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTPlayButton2Events_SinkHelper tempSinkHelper = ((_INCTPlayButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // A null MouseDown field marks a helper that belongs to MouseClick or
                        // MouseUp.
                        if (((tempSinkHelper.m_MouseDownDelegate != null) 
                                    && tempSinkHelper.m_MouseDownDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            // The release happens only on the path where the removed helper was
                            // the single entry.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_MouseDown, but the delegate goes into the helper's MouseClick field.
        /// </summary>
        public void add_MouseClick(_INCTPlayButton2Events_MouseClickEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTPlayButton2Events_SinkHelper tempSinkHelper = new _INCTPlayButton2Events_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseClickDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Scans the shared list for a helper with an equal MouseClick delegate and removes at most
        /// one.
        /// </summary>
        public void remove_MouseClick(_INCTPlayButton2Events_MouseClickEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTPlayButton2Events_SinkHelper tempSinkHelper = ((_INCTPlayButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_MouseClickDelegate != null) 
                                    && tempSinkHelper.m_MouseClickDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            // Because tempCount predates the removal, a value of 1 means the list
                            // is now empty.
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// MouseUp subscriptions reuse the connection point opened by any earlier add on this
        /// provider.
        /// </summary>
        public void add_MouseUp(_INCTPlayButton2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _INCTPlayButton2Events_SinkHelper tempSinkHelper = new _INCTPlayButton2Events_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_MouseUpDelegate = remoteDelegate;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If the list is null or no helper's MouseUp field matches, the method returns without any
        /// COM call.
        /// </summary>
        public void remove_MouseUp(_INCTPlayButton2Events_MouseUpEventHandler remoteDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTPlayButton2Events_SinkHelper tempSinkHelper = ((_INCTPlayButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tempSinkHelper.m_MouseUpDelegate != null) 
                                    && tempSinkHelper.m_MouseUpDelegate.Equals(remoteDelegate)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount > 1))
                            {
                                break;
                            }
                            // After this release the fields are nulled, so a later add_MouseUp or
                            // other add re-runs Init.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The container is kept for later lookup; the cast throws InvalidCastException if it lacks
        /// the connection-point container interface.
        /// </summary>
        public _INCTPlayButton2Events_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// These explicit events wire _INCTPlayButton2Events_Event's += and -= to the add_ and
        /// remove_ methods.
        /// </summary>
        event _INCTPlayButton2Events_MouseDownEventHandler _INCTPlayButton2Events_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event _INCTPlayButton2Events_MouseClickEventHandler _INCTPlayButton2Events_Event.MouseClick { add { add_MouseClick(value); } remove { remove_MouseClick(value); } }
        event _INCTPlayButton2Events_MouseUpEventHandler _INCTPlayButton2Events_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        
        /// <summary>
        /// Unadvises every sink still subscribed and releases the connection point. Dispose runs
        /// it at once; otherwise the collector does.
        /// </summary>
        ~_INCTPlayButton2Events_EventProvider()
        {
            // Shares the instance lock with add and remove.
            System.Threading.Monitor.Enter(this);
            try
            {
                // The block runs only while subscriptions remain; otherwise the last remove has
                // already released the connection point.
                if ((m_ConnectionPoint != null))
                {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    for (; (i < tempCount); i = (i + 1))
                    {
                        _INCTPlayButton2Events_SinkHelper tempSinkHelper = ((_INCTPlayButton2Events_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Ends every remaining subscription, whichever event it was made for.
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                    }
                    // The wrapper's reference is released once no sink remains advised on it.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                // The lock is released whether or not teardown threw; the catch discards any such
                // exception.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Runs the finalizer now, which unadvises every sink still subscribed and releases the
        /// connection point, and keeps the collector from running it again.
        /// </summary>
        public void Dispose()
        {
            // Locates the protected Object.Finalize and invokes it on this instance, which reaches
            // the destructor above.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Keeps the collector from running the same teardown again later.
            System.GC.SuppressFinalize(this);
        }
    }
}
