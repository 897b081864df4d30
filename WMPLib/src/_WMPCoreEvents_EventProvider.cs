/*
 * Connects .NET delegates to the COM connection point of one source object. The constructor keeps
 * the source as an IConnectionPointContainer, and the first add_ call for any event runs Init,
 * which looks up the connection point for a fixed sink GUID and creates the shared helper list.
 * Each add_ call advises a new _WMPCoreEvents_SinkHelper that carries one handler and its cookie.
 * Each remove_ call unadvises the first helper holding an equal handler. Removing the last helper
 * releases the connection point and nulls both shared fields, so a later add_ starts over; every
 * add_ and remove_ locks the instance.
 */
namespace WMPLib {
    
    
    internal sealed partial class _WMPCoreEvents_EventProvider : System.IDisposable {
        
        /// <summary>
        /// Every add_ method calls this lazily whenever m_ConnectionPoint is null, so it runs on
        /// the first subscription and again after the last remove_ has released the connection
        /// point. It asks m_ConnectionPointContainer for the connection point of the sink interface
        /// identified below and replaces the helper list with a new, empty one, so any earlier list
        /// reference is dropped.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
            // Guid(byte[]) takes exactly 16 bytes; this value decides which connection point
            // FindConnectionPoint returns, so it must stay byte-for-byte as written.
            System.Guid sinkGuid = new System.Guid(new byte[] { 150, 202, 76, 216, 226, 204, 210, 17, 158, 204, 0, 0, 248, 8, 89, 129 });
            // The ComTypes declaration of FindConnectionPoint returns void, so a failure HRESULT
            // surfaces as an exception; m_ConnectionPoint is then left null and the calling add_
            // method exits through the exception with no helper added.
            m_ConnectionPointContainer.FindConnectionPoint(ref sinkGuid, out ppCP);
            // Stored before the list is created, so a later add_ sees a non-null connection point
            // only after the lookup itself has succeeded.
            this.m_ConnectionPoint = ppCP;
            // add_ methods append to this list right after Advise, and remove_ methods treat a
            // null list as "no subscriptions"; a list emptied by a remove_ is nulled rather than
            // kept empty.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes one handler by giving it its own sink helper and its own advise connection,
        /// so N subscriptions across all events mean N helpers and N cookies. On the new helper
        /// this method sets only m_DomainChangeDelegate, which is why every remove_ method tests
        /// its own delegate field for null before calling Equals.
        /// </summary>
        public void add_DomainChange(_WMPCoreEvents_DomainChangeEventHandler eventHandler) {
            // Locks the provider instance, so add_ and remove_ calls for any of the events cannot
            // interleave on the shared connection point and helper list.
            lock (this) {
                // The field is null on first use and again after the last helper has been removed;
                // in both cases Init finds the connection point again and starts a new list.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                // Advise registers the helper as a sink and returns, through the out parameter, a
                // cookie for this one connection. If Advise throws, the helper is never added to
                // the list.
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                // The cookie is kept on the helper because remove_DomainChange passes it to
                // Unadvise to end exactly this connection and no other.
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_DomainChangeDelegate = eventHandler;
                // Appended at the end, so helpers sit in subscription order and remove_ methods
                // meet the earliest matching one first.
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Ends one DomainChange subscription. It scans the helpers in order and, for the first one
        /// whose m_DomainChangeDelegate equals the handler, drops it from the list, unadvises its
        /// cookie and stops. Example: after adding A twice the list is [h0(A), h1(A)]; one call
        /// removes h0 and leaves h1 advised, and a second call removes h1 and, because h1 was the
        /// last helper, releases the connection point.
        /// </summary>
        public void remove_DomainChange(_WMPCoreEvents_DomainChangeEventHandler eventHandler) {
            lock (this) {
                // The list is null before any add_ and after the last helper was removed; the
                // method then returns without touching m_ConnectionPoint.
                if ((this.m_aEventSinkHelpers != null)) {
                    // The count is taken before the loop; the loop breaks straight after RemoveAt,
                    // so this stale count is never used to index past the new end.
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    // There is no increment clause: the index advances only at the bottom of the
                    // body after a non-match, so on a match helperNum is exactly the index handed
                    // to RemoveAt.
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        // The null test comes first because helpers made by the other add_ methods
                        // never assign this field here. Delegate.Equals compares target and
                        // method, so a new delegate for the same method on the same object matches
                        // the stored one; a null handler never matches.
                        if ((((tmp_EventSinkHelper.m_DomainChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_DomainChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            // RemoveAt shifts every later helper down one index; that is harmless
                            // here because the loop stops immediately afterwards.
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            // Unadvise with the stored cookie detaches only this helper from the
                            // source; every other helper keeps its own connection.
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            // helperCount holds the count from before RemoveAt, so 1 means the
                            // list is now empty: with a single helper, Count was 1 and is now 0.
                            if ((helperCount == 1)) {
                                // Drops the runtime wrapper's reference to the connection point
                                // once no helper is advised on it. The field is nulled next so the
                                // following add_ goes through Init instead of using the released
                                // wrapper.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                // Nulling the list as well keeps both fields in step: remove_
                                // methods test the list, while add_ methods test the connection
                                // point.
                                this.m_aEventSinkHelpers = null;
                            }
                            // Stops after one removal, so each duplicate subscription of the same
                            // handler needs its own remove call.
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Uses the same steps as add_DomainChange, applied to m_StringCollectionChangeDelegate.
        /// Every call makes a new helper and a new connection even when the same handler is already
        /// subscribed, so adding a handler twice leaves two helpers with two cookies.
        /// </summary>
        public void add_StringCollectionChange(_WMPCoreEvents_StringCollectionChangeEventHandler eventHandler) {
            lock (this) {
                // Any add_ method can be the first one called, so each repeats this lazy Init
                // check instead of relying on another event having been subscribed first.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                // Because the Init check and this call happen under the same lock that every
                // remove_ method takes, no remove_ can null m_ConnectionPoint in between.
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_StringCollectionChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Reads only m_StringCollectionChangeDelegate, so helpers created for other events are
        /// skipped (their field for this event is null), even when they carry the same target
        /// object.
        /// </summary>
        public void remove_StringCollectionChange(_WMPCoreEvents_StringCollectionChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_StringCollectionChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_StringCollectionChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            // The connection point is released only when this removal empties the
                            // whole shared list, not when the last StringCollectionChange handler
                            // goes. Example: with one StringCollectionChange helper and one
                            // PlayStateChange helper, helperCount is 2 here, so the connection
                            // stays.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MediaCollectionMediaAdded handler. The local cookie is overwritten by
        /// Advise through its out parameter, so the initial 0 is never the value stored on the
        /// helper.
        /// </summary>
        public void add_MediaCollectionMediaAdded(_WMPCoreEvents_MediaCollectionMediaAddedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaCollectionMediaAddedDelegate = eventHandler;
                // From here on, the list is what keeps the helper reachable from the provider,
                // until a matching remove_MediaCollectionMediaAdded takes it out.
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Worked case: the list is [h0(PlayStateChange), h1(MediaCollectionMediaAdded = A)] and A
        /// is removed. Index 0 fails the null test and index 1 matches, so RemoveAt(1) and Unadvise
        /// run with h1's cookie. helperCount was 2, so the connection point and the list are kept.
        /// </summary>
        public void remove_MediaCollectionMediaAdded(_WMPCoreEvents_MediaCollectionMediaAddedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaCollectionMediaAddedDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaCollectionMediaAddedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Creates a fresh helper on every call and never looks for an existing one to reuse, so
        /// each helper owns exactly one cookie, the one Advise returned for it here.
        /// </summary>
        public void add_MediaCollectionMediaRemoved(_WMPCoreEvents_MediaCollectionMediaRemovedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaCollectionMediaRemovedDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Returns quietly when the handler is not found: the loop runs helperCount times, never
        /// matches, and leaves the list and the connection point as they were.
        /// </summary>
        public void remove_MediaCollectionMediaRemoved(_WMPCoreEvents_MediaCollectionMediaRemovedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaCollectionMediaRemovedDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaCollectionMediaRemovedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes through m_OpenStateChangeDelegate on a dedicated helper. The parameter has
        /// this event's own handler type, so only handlers of that type can reach this field.
        /// </summary>
        public void add_OpenStateChange(_WMPCoreEvents_OpenStateChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                // Advise hands the helper object to the COM source as its sink; the runtime
                // marshals the managed helper to COM for that call.
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_OpenStateChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Uses delegate equality, not reference identity. A delegate created anew for the same
        /// instance method on the same object finds the helper that an earlier add_OpenStateChange
        /// created.
        /// </summary>
        public void remove_OpenStateChange(_WMPCoreEvents_OpenStateChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_OpenStateChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_OpenStateChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            // This test runs after RemoveAt and Unadvise, so the last connection
                            // is unadvised before the connection point itself is released.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// With N helpers already connected, this call makes N+1, each with its own cookie; under
        /// the lock, the list count and the number of live advise connections rise together.
        /// </summary>
        public void add_PlayStateChange(_WMPCoreEvents_PlayStateChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_PlayStateChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Finds the earliest PlayStateChange helper with an equal delegate. Example: handlers
        /// added in the order A, B, A give [h0(A), h1(B), h2(A)]; removing A takes h0 and leaves
        /// [h1(B), h2(A)], now at indices 0 and 1.
        /// </summary>
        public void remove_PlayStateChange(_WMPCoreEvents_PlayStateChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_PlayStateChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_PlayStateChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            // When this runs, ReleaseComObject decrements the runtime callable
                            // wrapper's reference count for the connection point; the field is
                            // then nulled so the released wrapper is not used again.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Both shared fields are read only inside the lock, and Init sets both. After the check
        /// they are non-null here unless Init threw, and then the exception has already left this
        /// method.
        /// </summary>
        public void add_AudioLanguageChange(_WMPCoreEvents_AudioLanguageChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_AudioLanguageChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Only m_AudioLanguageChangeDelegate is consulted, so this method never removes a helper
        /// created by any other add_ method.
        /// </summary>
        public void remove_AudioLanguageChange(_WMPCoreEvents_AudioLanguageChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_AudioLanguageChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_AudioLanguageChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            // The cookie read here is the one Advise returned in
                            // add_AudioLanguageChange for this same helper.
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Connects a new helper carrying the StatusChange handler. The connection point is shared
        /// by all events, so Init runs once for all of them until a remove_ empties the list.
        /// </summary>
        public void add_StatusChange(_WMPCoreEvents_StatusChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_StatusChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// A null list means nothing is subscribed to any event, so there is nothing to search.
        /// </summary>
        public void remove_StatusChange(_WMPCoreEvents_StatusChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_StatusChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_StatusChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds one ScriptCommand subscription. As in the other add_ methods the handler is not
        /// checked, so a null handler still gets its own helper and advise connection.
        /// </summary>
        public void add_ScriptCommand(_WMPCoreEvents_ScriptCommandEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_ScriptCommandDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// A null handler finds nothing: either the field's null test fails or Equals(null) returns
        /// false, so the list stays unchanged.
        /// </summary>
        public void remove_ScriptCommand(_WMPCoreEvents_ScriptCommandEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_ScriptCommandDelegate != null) 
                                    && tmp_EventSinkHelper.m_ScriptCommandDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// The lock is taken on the provider instance itself, so any other code that locks this
        /// same instance also holds up subscriptions.
        /// </summary>
        public void add_NewStream(_WMPCoreEvents_NewStreamEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_NewStreamDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Each pass casts the ArrayList entry back to _WMPCoreEvents_SinkHelper. In this class
        /// only the add_ methods put items in the list, and they add only such helpers.
        /// </summary>
        public void remove_NewStream(_WMPCoreEvents_NewStreamEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_NewStreamDelegate != null) 
                                    && tmp_EventSinkHelper.m_NewStreamDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a Disconnect handler. Cookie and delegate are both set before the helper is
        /// appended, so a remove_ scanning under the lock only ever sees helpers with both values
        /// set.
        /// </summary>
        public void add_Disconnect(_WMPCoreEvents_DisconnectEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_DisconnectDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// If this is the only subscription across all events, the call unadvises and also releases
        /// the connection point. That returns both shared fields to their state before the first
        /// add_, while the container stays held.
        /// </summary>
        public void remove_Disconnect(_WMPCoreEvents_DisconnectEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_DisconnectDelegate != null) 
                                    && tmp_EventSinkHelper.m_DisconnectDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Constructing the provider does no COM work; the first Buffering subscription, or the
        /// first for any other event, triggers Init here.
        /// </summary>
        public void add_Buffering(_WMPCoreEvents_BufferingEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_BufferingDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// helperNum counts up from 0 and the loop ends at the count taken on entry; with an empty
        /// but non-null list that count is 0 and the body never runs.
        /// </summary>
        public void remove_Buffering(_WMPCoreEvents_BufferingEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_BufferingDelegate != null) 
                                    && tmp_EventSinkHelper.m_BufferingDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Each Error subscription is one helper. The provider keeps no count per event, so the
        /// number of Error handlers shows only by scanning the helpers' m_ErrorDelegate fields.
        /// </summary>
        public void add_Error(_WMPCoreEvents_ErrorEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_ErrorDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Example with three helpers for Error handlers A, B, C: removing B checks index 0 (A, no
        /// match), advances to 1, matches, then runs RemoveAt(1) and Unadvise. helperCount was 3,
        /// so the list becomes [A, C] and the connection point is kept.
        /// </summary>
        public void remove_Error(_WMPCoreEvents_ErrorEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_ErrorDelegate != null) 
                                    && tmp_EventSinkHelper.m_ErrorDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Warning helpers sit in the same list as every other event's helpers and are told apart
        /// only by which delegate field holds a value.
        /// </summary>
        public void add_Warning(_WMPCoreEvents_WarningEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_WarningDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// The break after the first match is what keeps the stale helperCount harmless and what
        /// limits each call to a single subscription.
        /// </summary>
        public void remove_Warning(_WMPCoreEvents_WarningEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_WarningDelegate != null) 
                                    && tmp_EventSinkHelper.m_WarningDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// If Advise throws, the exception leaves the lock. A connection point that Init found on
        /// this call stays stored, and the list keeps its earlier entries.
        /// </summary>
        public void add_EndOfStream(_WMPCoreEvents_EndOfStreamEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_EndOfStreamDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// When the last helper goes, both shared fields become null under the lock, so an add_
        /// waiting on that lock runs Init and gets a newly looked-up connection point.
        /// </summary>
        public void remove_EndOfStream(_WMPCoreEvents_EndOfStreamEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_EndOfStreamDelegate != null) 
                                    && tmp_EventSinkHelper.m_EndOfStreamDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Registers a PositionChange handler with the steps every add_ method uses: Init check,
        /// Advise, record cookie and handler, then append. remove_PositionChange relies on the
        /// cookie recorded here.
        /// </summary>
        public void add_PositionChange(_WMPCoreEvents_PositionChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_PositionChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// A handler never added for PositionChange is not found here, even if it was added for
        /// another event, because the scan reads only m_PositionChangeDelegate.
        /// </summary>
        public void remove_PositionChange(_WMPCoreEvents_PositionChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_PositionChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_PositionChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Each call advises a separate helper, so subscribing the same MarkerHit handler K times
        /// takes K calls to remove_MarkerHit to detach it completely.
        /// </summary>
        public void add_MarkerHit(_WMPCoreEvents_MarkerHitEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MarkerHitDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Removal goes by the first match in list order, so among duplicates the oldest MarkerHit
        /// subscription is ended first, not the most recent.
        /// </summary>
        public void remove_MarkerHit(_WMPCoreEvents_MarkerHitEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MarkerHitDelegate != null) 
                                    && tmp_EventSinkHelper.m_MarkerHitDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// The helper keeps the cookie in m_dwCookie; it is the helper's only link back to its own
        /// advise connection.
        /// </summary>
        public void add_DurationUnitChange(_WMPCoreEvents_DurationUnitChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_DurationUnitChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// The lock is held across the COM Unadvise and release calls, so other add_ and remove_
        /// calls on this provider wait until those calls return.
        /// </summary>
        public void remove_DurationUnitChange(_WMPCoreEvents_DurationUnitChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_DurationUnitChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_DurationUnitChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Shares the lazily found connection point with every other event on this provider.
        /// Subscribing here after, for example, a Buffering handler reuses it without another
        /// FindConnectionPoint call.
        /// </summary>
        public void add_CdromMediaChange(_WMPCoreEvents_CdromMediaChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_CdromMediaChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// A matching helper is both dropped from the list and disconnected. With no match, the
        /// loop runs to helperCount and exits with nothing changed.
        /// </summary>
        public void remove_CdromMediaChange(_WMPCoreEvents_CdromMediaChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_CdromMediaChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_CdromMediaChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Appends the PlaylistChange subscription to the shared list; a helper's position there
        /// matters only for the order in which remove_ methods scan.
        /// </summary>
        public void add_PlaylistChange(_WMPCoreEvents_PlaylistChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_PlaylistChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Release happens only on the call that removes the final remaining helper. Removing
        /// PlaylistChange when it is one of 3 helpers leaves 2, and the connection point stays.
        /// </summary>
        public void remove_PlaylistChange(_WMPCoreEvents_PlaylistChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_PlaylistChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_PlaylistChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a CurrentPlaylistChange handler. Since the lock covers the whole method, two
        /// threads adding at once get separate helpers appended one after the other, each with its
        /// own cookie.
        /// </summary>
        public void add_CurrentPlaylistChange(_WMPCoreEvents_CurrentPlaylistChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_CurrentPlaylistChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Ending this subscription has no effect on helpers for other events: their cookies are
        /// not passed to Unadvise and their list entries only shift down by one index.
        /// </summary>
        public void remove_CurrentPlaylistChange(_WMPCoreEvents_CurrentPlaylistChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_CurrentPlaylistChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_CurrentPlaylistChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a helper carrying only the CurrentPlaylistItemAvailable handler; its cookie records
        /// the connection that remove_CurrentPlaylistItemAvailable will end.
        /// </summary>
        public void add_CurrentPlaylistItemAvailable(_WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_CurrentPlaylistItemAvailableDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Walks the helpers from index 0 and stops at the first CurrentPlaylistItemAvailable
        /// match. With list [h0, h1, h2] and a match at h2, indices 0 and 1 are tested first and
        /// rejected.
        /// </summary>
        public void remove_CurrentPlaylistItemAvailable(_WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_CurrentPlaylistItemAvailableDelegate != null) 
                                    && tmp_EventSinkHelper.m_CurrentPlaylistItemAvailableDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MediaChange handler. Once m_ConnectionPoint is non-null, the Init check is
        /// skipped and only the advise-and-append steps run.
        /// </summary>
        public void add_MediaChange(_WMPCoreEvents_MediaChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Removes one MediaChange subscription. When this empties the list, the next add_ for any
        /// event performs a new FindConnectionPoint.
        /// </summary>
        public void remove_MediaChange(_WMPCoreEvents_MediaChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a CurrentMediaItemAvailable subscription; its helper carries only this handler and
        /// its own cookie.
        /// </summary>
        public void add_CurrentMediaItemAvailable(_WMPCoreEvents_CurrentMediaItemAvailableEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_CurrentMediaItemAvailableDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Checks m_CurrentMediaItemAvailableDelegate against the handler; Equals compares the
        /// stored delegate with the one passed, so an equal delegate created elsewhere also
        /// matches.
        /// </summary>
        public void remove_CurrentMediaItemAvailable(_WMPCoreEvents_CurrentMediaItemAvailableEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_CurrentMediaItemAvailableDelegate != null) 
                                    && tmp_EventSinkHelper.m_CurrentMediaItemAvailableDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a CurrentItemChange handler with its own helper and cookie, appended after
        /// any helpers that already exist.
        /// </summary>
        public void add_CurrentItemChange(_WMPCoreEvents_CurrentItemChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_CurrentItemChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the earliest CurrentItemChange helper with an equal handler; helpers after it
        /// move down one index, and the rest of the list keeps its order.
        /// </summary>
        public void remove_CurrentItemChange(_WMPCoreEvents_CurrentItemChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_CurrentItemChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_CurrentItemChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a MediaCollectionChange subscription; the handler is kept only on its helper, so
        /// the list is the only place the provider can find it again.
        /// </summary>
        public void add_MediaCollectionChange(_WMPCoreEvents_MediaCollectionChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaCollectionChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Drops one MediaCollectionChange subscription. If it is one of two helpers, helperCount
        /// is 2 and the release branch is skipped.
        /// </summary>
        public void remove_MediaCollectionChange(_WMPCoreEvents_MediaCollectionChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaCollectionChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaCollectionChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MediaCollectionAttributeStringAdded handler through a dedicated helper and
        /// connection, following the same sequence as every other add_ method.
        /// </summary>
        public void add_MediaCollectionAttributeStringAdded(_WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaCollectionAttributeStringAddedDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Looks only at m_MediaCollectionAttributeStringAddedDelegate, so Removed and Changed
        /// subscriptions, kept in separate fields, are unaffected even when they use the same
        /// target object.
        /// </summary>
        public void remove_MediaCollectionAttributeStringAdded(_WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaCollectionAttributeStringAddedDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaCollectionAttributeStringAddedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a MediaCollectionAttributeStringRemoved subscription. The cookie comes from this
        /// call's own Advise, separate from any cookie held for the Added or Changed events.
        /// </summary>
        public void add_MediaCollectionAttributeStringRemoved(_WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaCollectionAttributeStringRemovedDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// The removal uses this helper's cookie, so only the MediaCollectionAttributeStringRemoved
        /// connection created for this handler is unadvised.
        /// </summary>
        public void remove_MediaCollectionAttributeStringRemoved(_WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaCollectionAttributeStringRemovedDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaCollectionAttributeStringRemovedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MediaCollectionAttributeStringChanged handler. As with the other add_
        /// methods, subscribing it twice makes two independent helpers.
        /// </summary>
        public void add_MediaCollectionAttributeStringChanged(_WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaCollectionAttributeStringChangedDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first equal MediaCollectionAttributeStringChanged handler. Worked case: with
        /// only this helper present, helperCount is 1, so after Unadvise the connection point is
        /// released and both shared fields are nulled.
        /// </summary>
        public void remove_MediaCollectionAttributeStringChanged(_WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaCollectionAttributeStringChangedDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaCollectionAttributeStringChangedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a PlaylistCollectionChange subscription on the shared connection point, running
        /// Init first if nothing is currently subscribed.
        /// </summary>
        public void add_PlaylistCollectionChange(_WMPCoreEvents_PlaylistCollectionChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_PlaylistCollectionChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Searches for a PlaylistCollectionChange helper equal to the handler. If there is none,
        /// nothing is unadvised and nothing is released.
        /// </summary>
        public void remove_PlaylistCollectionChange(_WMPCoreEvents_PlaylistCollectionChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_PlaylistCollectionChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_PlaylistCollectionChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a PlaylistCollectionPlaylistAdded handler; the helper is appended after the
        /// handler and cookie are set on it.
        /// </summary>
        public void add_PlaylistCollectionPlaylistAdded(_WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_PlaylistCollectionPlaylistAddedDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// The cookie passed to Unadvise belongs to the matched PlaylistCollectionPlaylistAdded
        /// helper alone, so other subscriptions keep receiving callbacks through their own helpers.
        /// </summary>
        public void remove_PlaylistCollectionPlaylistAdded(_WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_PlaylistCollectionPlaylistAddedDelegate != null) 
                                    && tmp_EventSinkHelper.m_PlaylistCollectionPlaylistAddedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a PlaylistCollectionPlaylistRemoved subscription, with its own helper and cookie
        /// like every add_ method here.
        /// </summary>
        public void add_PlaylistCollectionPlaylistRemoved(_WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_PlaylistCollectionPlaylistRemovedDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Ends one PlaylistCollectionPlaylistRemoved subscription. The break means duplicates
        /// beyond the first match stay advised.
        /// </summary>
        public void remove_PlaylistCollectionPlaylistRemoved(_WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_PlaylistCollectionPlaylistRemovedDelegate != null) 
                                    && tmp_EventSinkHelper.m_PlaylistCollectionPlaylistRemovedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a PlaylistCollectionPlaylistSetAsDeleted handler. Init runs only if no
        /// subscription of any kind currently exists.
        /// </summary>
        public void add_PlaylistCollectionPlaylistSetAsDeleted(_WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_PlaylistCollectionPlaylistSetAsDeletedDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Removes the first matching PlaylistCollectionPlaylistSetAsDeleted helper. If that was
        /// the last helper of all, the connection point wrapper is released and its field nulled.
        /// </summary>
        public void remove_PlaylistCollectionPlaylistSetAsDeleted(_WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_PlaylistCollectionPlaylistSetAsDeletedDelegate != null) 
                                    && tmp_EventSinkHelper.m_PlaylistCollectionPlaylistSetAsDeletedDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds a ModeChange subscription with its own helper, its own advise connection and its
        /// own cookie.
        /// </summary>
        public void add_ModeChange(_WMPCoreEvents_ModeChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_ModeChangeDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Removes one ModeChange subscription, testing only m_ModeChangeDelegate, with the null
        /// test guarding helpers created for other events.
        /// </summary>
        public void remove_ModeChange(_WMPCoreEvents_ModeChangeEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_ModeChangeDelegate != null) 
                                    && tmp_EventSinkHelper.m_ModeChangeDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Subscribes a MediaError handler; the helper holds it in m_MediaErrorDelegate, a separate
        /// field from m_ErrorDelegate used by add_Error.
        /// </summary>
        public void add_MediaError(_WMPCoreEvents_MediaErrorEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_MediaErrorDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Matches only on m_MediaErrorDelegate, so a handler added through add_Error is never
        /// found here, and the reverse holds for remove_Error.
        /// </summary>
        public void remove_MediaError(_WMPCoreEvents_MediaErrorEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_MediaErrorDelegate != null) 
                                    && tmp_EventSinkHelper.m_MediaErrorDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Adds an OpenPlaylistSwitch subscription, the last of the add_ methods here, built on the
        /// same lazy Init, Advise, record and append sequence.
        /// </summary>
        public void add_OpenPlaylistSwitch(_WMPCoreEvents_OpenPlaylistSwitchEventHandler eventHandler) {
            lock (this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                int cookie = 0;
                _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = new _WMPCoreEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmp_EventSinkHelper, out cookie);
                tmp_EventSinkHelper.m_dwCookie = cookie;
                tmp_EventSinkHelper.m_OpenPlaylistSwitchDelegate = eventHandler;
                this.m_aEventSinkHelpers.Add(tmp_EventSinkHelper);
            }
        }
        
        /// <summary>
        /// Removes one OpenPlaylistSwitch subscription. Once this and every other remove_ have
        /// emptied the list, both shared fields are null again.
        /// </summary>
        public void remove_OpenPlaylistSwitch(_WMPCoreEvents_OpenPlaylistSwitchEventHandler eventHandler) {
            lock (this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int helperNum = 0;
                    for (
                    ; (helperNum < helperCount); 
                    ) {
                        _WMPCoreEvents_SinkHelper tmp_EventSinkHelper = ((_WMPCoreEvents_SinkHelper)(this.m_aEventSinkHelpers[helperNum]));
                        if ((((tmp_EventSinkHelper.m_OpenPlaylistSwitchDelegate != null) 
                                    && tmp_EventSinkHelper.m_OpenPlaylistSwitchDelegate.Equals(eventHandler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(helperNum);
                            this.m_ConnectionPoint.Unadvise(tmp_EventSinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        helperNum = (helperNum + 1);
                    }
                }
            }
        }
        
        /// <summary>
        /// Stores the source object as an IConnectionPointContainer and does nothing else;
        /// connection lookup waits for the first add_ call through Init. The cast throws
        /// InvalidCastException if the object does not implement that interface, while a null
        /// container passes the cast and fails only when Init calls FindConnectionPoint.
        /// </summary>
        public _WMPCoreEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs this class's Finalize method directly, then calls GC.SuppressFinalize so the
        /// runtime does not also run the finalizer after this explicit call.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
