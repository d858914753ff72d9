/*
 * Connects managed OnMessage handlers to the COM object's connection point for its event source
 * interface. The connection point is looked up lazily on the first subscription. Each add then
 * advises a new sink and keeps it, with its cookie and delegate, in a list. Each remove unadvises
 * the first sink whose delegate equals the one given, and releases the connection point when that
 * sink was the last. Adds and removes lock the provider instance with Monitor, so they run one at
 * a time.
 */
namespace ixneLia {
    using System;
    using System.Collections;
    using System.Threading;
    using System.Runtime.InteropServices;
    
    internal sealed partial class __CDrataTia_EventProvider : __CDrataTia_Event, IDisposable {
        
        /// <summary>
        /// Set by the constructor and never changed; Init asks it for the connection point, so it
        /// must be a valid container before the first add.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink per subscription. The list is null before the first add and again after the
        /// last sink is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// The null value tells add_OnMessage to run Init, so after a full teardown the next add
        /// looks the connection point up again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp;
            System.Guid g;
            // The IID of the event source interface, as 16 bytes in Guid's byte-array layout. It
            // must match the interface the COM object fires events on, or the lookup below fails.
            g = new System.Guid(new byte[] {
                    165,
                    20,
                    72,
                    84,
                    52,
                    227,
                    27,
                    65,
                    178,
                    153,
                    95,
                    198,
                    108,
                    108,
                    163,
                    244});
            // ComTypes declares FindConnectionPoint without PreserveSig, so a failing HRESULT
            // surfaces as a COMException and leaves both fields unchanged.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out tmp);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(tmp));
            // A new, empty list is made each time Init runs.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        public void add_OnMessage(__CDrataTia_OnMessageEventHandler value) {
            // Locks the provider itself; remove_OnMessage takes the same lock, so the list and
            // connection point never change under a concurrent call.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CDrataTia_SinkHelper sinkHelper = new ixneLia.__CDrataTia_SinkHelper();
                int pdwCookie = 0;
                // Advise registers the sink before its delegate is stored. The sink's null check
                // means a callback arriving in that gap invokes nothing. If Advise throws, nothing
                // is added to the list and finally still releases the lock.
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                // The cookie is the only handle Unadvise accepts, so it is kept in the sink that
                // it identifies.
                sinkHelper.m_dwCookie = pdwCookie;
                sinkHelper.m_OnMessageDelegate = value;
                // Adding the same delegate twice creates two sinks, so the handler then runs twice
                // for each event.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnMessage(__CDrataTia_OnMessageEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    // cnt is the count before removal. A value of 1 means the matched sink is the
                    // last one, which leads to the teardown branch.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CDrataTia_SinkHelper sinkHelper = ((ixneLia.__CDrataTia_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Delegate equality compares the target and the method, so a new delegate
                        // built for the same method on the same instance also matches. Only the
                        // first match is removed in each call.
                        if (((sinkHelper.m_OnMessageDelegate != null) 
                                    && (sinkHelper.m_OnMessageDelegate.Equals(value) == true))) {
                            // The loop breaks right after removing, so the shifted indices are
                            // never read against the stale cnt.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
                                // Releasing and nulling both fields returns the provider to its
                                // pre-Init state, so a later add can start again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// The cast throws InvalidCastException if the object passed in does not implement
        /// IConnectionPointContainer.
        /// </summary>
        public __CDrataTia_EventProvider(object ConnectionPointContainer) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(ConnectionPointContainer));
        }
        public void Dispose() {
            // Invokes Object.Finalize through reflection on this instance and then removes the
            // instance from the finalization queue.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
