/*
 * Bridges COM connection-point events to .NET delegates for three event interfaces: regional
 * buttons, button controls and video controls. Each EventProvider wraps an
 * IConnectionPointContainer and finds its connection point lazily, on the first handler added.
 * Every add_ call creates a new SinkHelper, registers it with Advise, stores the returned cookie
 * and the delegate on it, and keeps it in m_aEventSinkHelpers. The matching remove_ call finds
 * that helper, calls Unadvise with its cookie, and releases the connection point once no helpers
 * remain. A SinkHelper is the COM-visible object that the source calls back, and it forwards each
 * callback to its stored delegate.
 */
namespace WMPLib
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class IWMPRegionalButtonEvents_EventProvider : IWMPRegionalButtonEvents_Event, IDisposable
    {
        /// <summary>
        /// Keeps only the container. No connection point is looked up and nothing is advised until
        /// a handler is added. The cast throws InvalidCastException if the object does not
        /// implement IConnectionPointContainer.
        /// </summary>
        public IWMPRegionalButtonEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        /// <summary>
        /// Runs under the provider's lock, from an add_ method, whenever m_ConnectionPoint is null:
        /// on the first subscription and again after the last subscription has been removed. It
        /// always pairs a freshly found connection point with a new, empty helper list, so the two
        /// fields are set and cleared together.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            // The 16 bytes go through the Guid(byte[]) constructor, which reads the first three
            // GUID fields in little-endian order. Any edit must keep that layout or the lookup
            // will ask for a different interface.
            Guid sinkGuid = new Guid(new byte[] { 49, 141, 252, 80, 172, 103, 211, 17, 189, 76, 0, 192, 79, 110, 165, 174 });
            // The result comes back through the out parameter. With the ComTypes interface
            // declaration, a failing HRESULT is raised as an exception, which leaves both fields
            // as they were before the call.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref sinkGuid, out ppCP);
            this.m_ConnectionPoint = ppCP;
            // A new list is needed here because the remove_ methods set it to null when the last
            // helper goes.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call makes its own sink and its own Advise cookie, even for a handler that is
        /// already registered. Adding the same delegate twice gives two helpers, so the COM source
        /// delivers the event to two sinks.
        /// </summary>
        public void add_onblur(IWMPRegionalButtonEvents_onblurEventHandler handler)
        {
            // Every add_ and remove_ method in this class locks the provider instance itself. This
            // serializes lazy initialization, list changes and teardown across threads.
            Monitor.Enter(this);
            try
            {
                // The null test decides whether the connection point has to be found again. After
                // a final remove it is null again, so the next add rebuilds the connection from
                // the container that is still held.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                // Advise is called before the helper is recorded. If it throws, the list is left
                // unchanged and the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is the only key Unadvise accepts, so each helper carries its own for
                // the later remove.
                sinkHelper.m_dwCookie = cookie;
                // Only the onblur slot is filled on this helper. That is how remove_onblur later
                // tells it apart from helpers made for other events.
                sinkHelper.m_onblurDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                // Exit runs on both success and exception, so a failed Advise or Init cannot leave
                // the provider locked.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Searches the helpers in insertion order and detaches the first one whose onblur delegate
        /// equals the handler. For delegates, equality means the same target and the same method.
        /// Removing a handler that was never added, or calling this before any add, does nothing.
        /// </summary>
        public void remove_onblur(IWMPRegionalButtonEvents_onblurEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // A null list means nothing is currently advised, either because nothing was ever
                // added or because the last helper was already removed.
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is read before the loop runs. Iterating with that fixed bound is
                    // correct only because the loop breaks right after the first RemoveAt.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Helpers created for other events have a null onblur slot, so this test
                        // skips them even though they share the same list.
                        if ((sinkHelper.m_onblurDelegate != null) && sinkHelper.m_onblurDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Tells the COM source to stop calling this helper, using the cookie
                            // saved when it was advised.
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // The count was taken before the removal, so a value of 1 means the
                            // list is now empty. Example: with two handlers, the first remove sees
                            // a count of 2 and keeps the connection, and the second sees 1 and
                            // tears it down.
                            if (count <= 1)
                            {
                                // Drops this wrapper's reference to the connection point. Both
                                // fields are then nulled so that the next add_ goes through Init
                                // again.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Only one helper is detached per call, so a handler added twice needs
                            // two removes before it stops firing.
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same advise sequence as add_onblur, but the delegate goes into the onfocus
        /// slot. Handlers for different events never share a helper.
        /// </summary>
        public void add_onfocus(IWMPRegionalButtonEvents_onfocusEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // A new helper is built for every subscription. The list therefore holds one entry
                // per added handler, whatever event it is for.
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onfocusDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches only on the onfocus slot. A helper that belongs to another event is never
        /// unadvised here, even when its position in the list comes first.
        /// </summary>
        public void remove_onfocus(IWMPRegionalButtonEvents_onfocusEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onfocusDelegate != null) && sinkHelper.m_onfocusDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // The teardown is shared with all other events, not tracked per event.
                            // The connection point is released only when this removal empties the
                            // whole list, across every event type.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a click handler. Each registration gets its own cookie from Advise, so
        /// separate click handlers can be removed independently.
        /// </summary>
        public void add_onclick(IWMPRegionalButtonEvents_onclickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onclickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If several helpers hold equal click delegates, the earliest one added is removed first,
        /// because the search runs from index 0 and stops at the first match.
        /// </summary>
        public void remove_onclick(IWMPRegionalButtonEvents_onclickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onclickDelegate != null) && sinkHelper.m_onclickDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise runs after RemoveAt. By the time the COM call is made, the
                            // helper is already out of the provider's list.
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Uses the same lazy Init path as the other add_ methods. A double-click handler added
        /// first therefore creates the connection that later handlers for other events reuse.
        /// </summary>
        public void add_ondblclick(IWMPRegionalButtonEvents_ondblclickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_ondblclickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Does nothing when the list is null, so a remove after full teardown is harmless.
        /// </summary>
        public void remove_ondblclick(IWMPRegionalButtonEvents_ondblclickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_ondblclickDelegate != null) && sinkHelper.m_ondblclickDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the handler in the onmousedown slot after a successful Advise. A failure in
        /// Advise propagates to the caller with no helper recorded.
        /// </summary>
        public void add_onmousedown(IWMPRegionalButtonEvents_onmousedownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onmousedownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Like every remove_ here, this leaves m_ConnectionPoint in place while other helpers
        /// remain. Only the last removal releases it.
        /// </summary>
        public void remove_onmousedown(IWMPRegionalButtonEvents_onmousedownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onmousedownDelegate != null) && sinkHelper.m_onmousedownDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same pattern as add_onmousedown. Mouse-up subscriptions are tracked
        /// separately, so adding one does not imply the other.
        /// </summary>
        public void add_onmouseup(IWMPRegionalButtonEvents_onmouseupEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onmouseupDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-up helpers are identified only by a non-null onmouseup slot that equals the
        /// handler.
        /// </summary>
        public void remove_onmouseup(IWMPRegionalButtonEvents_onmouseupEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onmouseupDelegate != null) && sinkHelper.m_onmouseupDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Each mouse-move handler is its own COM sink. The number of Advise connections grows by
        /// one per call.
        /// </summary>
        public void add_onmousemove(IWMPRegionalButtonEvents_onmousemoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onmousemoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouse-move subscription. If it was the only helper of any kind, the
        /// connection point is released as well.
        /// </summary>
        public void remove_onmousemove(IWMPRegionalButtonEvents_onmousemoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onmousemoveDelegate != null) && sinkHelper.m_onmousemoveDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The lock is held for the whole call, including the COM Advise. A concurrent add or
        /// remove waits until this registration is complete.
        /// </summary>
        public void add_onmouseover(IWMPRegionalButtonEvents_onmouseoverEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onmouseoverDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Count, index and break follow the same rules as in remove_onblur. At most one helper is
        /// detached, and the bound read at the start stays valid.
        /// </summary>
        public void remove_onmouseover(IWMPRegionalButtonEvents_onmouseoverEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onmouseoverDelegate != null) && sinkHelper.m_onmouseoverDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the handler in the onmouseout slot of a new helper registered with the current
        /// connection point.
        /// </summary>
        public void add_onmouseout(IWMPRegionalButtonEvents_onmouseoutEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onmouseoutDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// When the handler is not found, the loop finishes without side effects and the connection
        /// point stays open.
        /// </summary>
        public void remove_onmouseout(IWMPRegionalButtonEvents_onmouseoutEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onmouseoutDelegate != null) && sinkHelper.m_onmouseoutDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Key-press handlers follow the same per-handler helper and cookie scheme as the mouse and
        /// focus events.
        /// </summary>
        public void add_onkeypress(IWMPRegionalButtonEvents_onkeypressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onkeypressDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removing a key-press handler can release the connection point that handlers for other
        /// events were using. Teardown happens only when no helper of any kind is left.
        /// </summary>
        public void remove_onkeypress(IWMPRegionalButtonEvents_onkeypressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onkeypressDelegate != null) && sinkHelper.m_onkeypressDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds a key-down subscription. This calls Init when the provider has no connection point,
        /// either because nothing was ever added or because everything was removed.
        /// </summary>
        public void add_onkeydown(IWMPRegionalButtonEvents_onkeydownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onkeydownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The lookup depends on the onkeydown slot being the one set on the helper. Slots for
        /// other events stay null on helpers added through this method.
        /// </summary>
        public void remove_onkeydown(IWMPRegionalButtonEvents_onkeydownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onkeydownDelegate != null) && sinkHelper.m_onkeydownDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The last event of this interface is handled exactly like the others: Advise first, then
        /// record the cookie and delegate, then add to the list.
        /// </summary>
        public void add_onkeyup(IWMPRegionalButtonEvents_onkeyupEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPRegionalButtonEvents_SinkHelper sinkHelper = new IWMPRegionalButtonEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onkeyupDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After this call, the provider is back in its initial state if the list becomes empty: no
        /// connection point and no list.
        /// </summary>
        public void remove_onkeyup(IWMPRegionalButtonEvents_onkeyupEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPRegionalButtonEvents_SinkHelper sinkHelper = (IWMPRegionalButtonEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onkeyupDelegate != null) && sinkHelper.m_onkeyupDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Calls Finalize directly, then suppresses it so that the runtime does not run the
        /// finalizer again for this instance.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed partial class IWMPButtonCtrlEvents_SinkHelper : IWMPButtonCtrlEvents
    {
        /// <summary>
        /// Internal, so only code in this assembly creates sinks. It starts with no cookie and no
        /// delegate until the provider fills them in after Advise.
        /// </summary>
        internal IWMPButtonCtrlEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_onclickDelegate = null;
        }

        /// <summary>
        /// Invoked by the COM source when the control reports a click. With no delegate stored, the
        /// callback returns without doing anything.
        /// </summary>
        public void onclick()
        {
            if (this.m_onclickDelegate != null)
            {
                this.m_onclickDelegate.Invoke();
            }
        }
    }

    internal sealed partial class IWMPButtonCtrlEvents_EventProvider : IWMPButtonCtrlEvents_Event, IDisposable
    {
        /// <summary>
        /// As with the regional-button provider, this only stores the container. The connection
        /// point is found on the first add_onclick.
        /// </summary>
        public IWMPButtonCtrlEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        /// <summary>
        /// Finds the connection point for this control's event interface and starts an empty helper
        /// list. It is called from add_onclick whenever m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            // The Guid(byte[]) constructor treats the first three fields as little-endian. Edits
            // must preserve that byte order.
            Guid sinkGuid = new Guid(new byte[] { 247, 255, 23, 187, 146, 22, 85, 69, 145, 138, 106, 247, 191, 172, 237, 210 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref sinkGuid, out ppCP);
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// This interface has only a click event. Every helper in the list therefore has its
        /// onclick slot set, one helper per add call.
        /// </summary>
        public void add_onclick(IWMPButtonCtrlEvents_onclickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IWMPButtonCtrlEvents_SinkHelper sinkHelper = new IWMPButtonCtrlEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_onclickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Since every helper here holds a click delegate, the null check never skips one. The
        /// search simply finds the first equal delegate.
        /// </summary>
        public void remove_onclick(IWMPButtonCtrlEvents_onclickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IWMPButtonCtrlEvents_SinkHelper sinkHelper = (IWMPButtonCtrlEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((sinkHelper.m_onclickDelegate != null) && sinkHelper.m_onclickDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // A count of 1, read before the removal, means that this call removed
                            // the last click handler. The connection point is released, and a
                            // later add_onclick calls Init again.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Calls Finalize directly, then suppresses it so that the runtime does not queue the
        /// finalizer for this object again.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed partial class IWMPVideoCtrlEvents_SinkHelper : IWMPVideoCtrlEvents
    {
        /// <summary>
        /// Both delegate slots start null. A provider fills in only the slot for the event being
        /// subscribed, so one of them normally stays null.
        /// </summary>
        internal IWMPVideoCtrlEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_onvideostartDelegate = null;
            this.m_onvideoendDelegate = null;
        }

        /// <summary>
        /// Called by the COM source when video starts. It forwards to the stored delegate only when
        /// this helper was created for the start event.
        /// </summary>
        public void onvideostart()
        {
            if (this.m_onvideostartDelegate != null)
            {
                this.m_onvideostartDelegate.Invoke();
            }
        }

        /// <summary>
        /// Called when video ends. A helper created for the start event has a null end slot, so
        /// this call does nothing on it.
        /// </summary>
        public void onvideoend()
        {
            if (this.m_onvideoendDelegate != null)
            {
                this.m_onvideoendDelegate.Invoke();
            }
        }
    }
}
