/*
 * Connects managed handlers for nine event kinds to the COM object's single connection point for
 * its __CHttpMain source interface. All kinds share one connection point and one sink list. Each
 * subscription advises its own sink with just its kind's delegate field filled, so the COM source
 * sees one advise per handler. A removal searches the shared list by its own kind's field, which
 * skips sinks of other kinds because that field is null in them. When the last sink of any kind is
 * removed, the connection point is released, and the next add finds it again through Init. Monitor
 * on the instance serializes every add and remove.
 */
namespace ixneLia {
    using System;
    using System.Collections;
    using System.Threading;
    using System.Runtime.InteropServices;
    
    internal sealed partial class __CHttpMain_EventProvider : __CHttpMain_Event, IDisposable {
        
        /// <summary>
        /// Set once by the constructor; Init asks it for the connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds the sinks of every event kind together; its count decides when the connection
        /// point is released.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null before the first add and after the last remove; each add method checks it to decide
        /// whether to call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called only from the add methods while holding the lock. It sets the connection point
        /// and a new empty list together, so both fields become non-null at the same time.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp;
            System.Guid g;
            // The IID of the event source interface, as 16 bytes in Guid's byte-array layout;
            // FindConnectionPoint uses it to pick which of the object's connection points to use.
            g = new System.Guid(new byte[] {
                    28,
                    76,
                    61,
                    189,
                    6,
                    240,
                    164,
                    75,
                    128,
                    199,
                    45,
                    107,
                    134,
                    184,
                    206,
                    110});
            // A failing HRESULT here becomes a COMException. The exception leaves both fields
            // null, so the next add tries Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out tmp);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(tmp));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Subscribes a Status handler, which the sink calls with the int and the string that the
        /// source passes to Status.
        /// </summary>
        public void add_Status(__CHttpMain_StatusEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                // The first add of any kind pays for the lookup; later adds of every kind reuse
                // the same connection point.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                // If Advise throws, the exception propagates after finally unlocks, and nothing is
                // added to the list.
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                // The cookie is stored in the sink because remove_Status must hand exactly this
                // value to Unadvise.
                sinkHelper.m_dwCookie = pdwCookie;
                sinkHelper.m_StatusDelegate = value;
                // Nothing prevents duplicates: adding the same handler twice advises two sinks,
                // and the handler runs twice for each Status event.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Returns without change when the list is null, which happens before any add and after the
        /// last removal. It also does nothing when no sink's Status delegate equals value.
        /// </summary>
        public void remove_Status(__CHttpMain_StatusEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    // Example: with sinks [Status A, OnError B], removing A sees cnt 2, removes
                    // index 0, unadvises and breaks, leaving B advised. Removing B later sees cnt
                    // 1 and releases the connection point.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // The null check skips sinks of other kinds, whose m_StatusDelegate is
                        // never set.
                        if (((sinkHelper.m_StatusDelegate != null) 
                                    && (sinkHelper.m_StatusDelegate.Equals(value) == true))) {
                            // The sink leaves the list before Unadvise. If Unadvise throws, the
                            // list no longer holds the sink, and the lock is still released by
                            // finally.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
                                // Releasing the COM reference and nulling both fields undoes Init,
                                // so the next add of any kind calls Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Reached only from the teardown branch; the other branch has already
                            // broken out, so at most one sink goes per call.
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
        /// Subscribes a handler for OnStoped, which takes no arguments, so the handler learns only
        /// that the source fired the event.
        /// </summary>
        public void add_OnStoped(__CHttpMain_OnStopedEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                // Only m_OnStopedDelegate is set, so this sink turns every other event the source
                // sends it into a no-op.
                sinkHelper.m_OnStopedDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches on m_OnStopedDelegate alone. An OnStoped handler added twice needs two calls to
        /// remove, because each call stops at its first match.
        /// </summary>
        public void remove_OnStoped(__CHttpMain_OnStopedEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_OnStopedDelegate != null) 
                                    && (sinkHelper.m_OnStopedDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // The count covers sinks of all kinds. Removing the last OnStoped
                            // handler while other handlers remain therefore keeps the connection
                            // point open.
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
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
        /// Subscribes a parameterless OnError handler through its own sink, following the same
        /// lazy-Init and Advise pattern as the other add methods.
        /// </summary>
        public void add_OnError(__CHttpMain_OnErrorEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                // The initial 0 in pdwCookie is replaced by the cookie that Advise returns.
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                sinkHelper.m_OnErrorDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the first sink whose OnError delegate equals value. Sinks holding other kinds of
        /// delegate fail the null check and are passed over.
        /// </summary>
        public void remove_OnError(__CHttpMain_OnErrorEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_OnErrorDelegate != null) 
                                    && (sinkHelper.m_OnErrorDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
                                // After teardown, the list is null as well, so any remove before
                                // the next add returns straight away.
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
        /// Subscribes a parameterless Completed handler; it shares the connection point and list
        /// with the other eight kinds.
        /// </summary>
        public void add_Completed(__CHttpMain_CompletedEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                // Each Completed handler gets its own cookie, so removing one leaves the others
                // advised.
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                sinkHelper.m_CompletedDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Two delegates are equal when they have the same target and method, so a new delegate
        /// made from the same method group removes the earlier subscription.
        /// </summary>
        public void remove_Completed(__CHttpMain_CompletedEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_CompletedDelegate != null) 
                                    && (sinkHelper.m_CompletedDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
                                // Reached only when this Completed sink was the sole entry of any
                                // kind.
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
        /// Subscribes a handler that the sink calls with a local path string and a double size from
        /// the source's DownLoadReady call.
        /// </summary>
        public void add_DownLoadReady(__CHttpMain_DownLoadReadyEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                // Storing the delegate after Advise means a DownLoadReady fired in between reaches
                // a sink with no delegate and is dropped.
                sinkHelper.m_DownLoadReadyDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Scans at most cnt entries and stops at the first match, so the scan is linear in the
        /// number of subscriptions of all kinds.
        /// </summary>
        public void remove_DownLoadReady(__CHttpMain_DownLoadReadyEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_DownLoadReadyDelegate != null) 
                                    && (sinkHelper.m_DownLoadReadyDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
                                // Releasing here drops this provider's reference to the connection
                                // point once no sink needs it.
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
        /// Subscribes a handler that receives the double size argument of each DownLoadSize call
        /// from the source.
        /// </summary>
        public void add_DownLoadSize(__CHttpMain_DownLoadSizeEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                // The handler is kept only inside the sink, so the list entry is the sole
                // reference that remove_DownLoadSize can find.
                sinkHelper.m_DownLoadSizeDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Uses the same removal pattern as the other kinds, keyed on m_DownLoadSizeDelegate.
        /// </summary>
        public void remove_DownLoadSize(__CHttpMain_DownLoadSizeEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_DownLoadSizeDelegate != null) 
                                    && (sinkHelper.m_DownLoadSizeDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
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
        /// Subscribes a handler that receives the local path string passed with DownLoadCompleted.
        /// </summary>
        public void add_DownLoadCompleted(__CHttpMain_DownLoadCompletedEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                sinkHelper.m_DownLoadCompletedDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Does nothing for a handler that was never added or has already been removed, because no
        /// sink's field then equals value.
        /// </summary>
        public void remove_DownLoadCompleted(__CHttpMain_DownLoadCompletedEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_DownLoadCompletedDelegate != null) 
                                    && (sinkHelper.m_DownLoadCompletedDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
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
        /// Subscribes a SetupProxy handler. The handler gets ProxyURL and BypassList by ref, and
        /// its writes land in the sink's ref parameters.
        /// </summary>
        public void add_SetupProxy(__CHttpMain_SetupProxyEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                // As with every kind, this sink carries a single delegate, so a second SetupProxy
                // handler needs another add and its own sink.
                sinkHelper.m_SetupProxyDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches on m_SetupProxyDelegate only, using delegate equality.
        /// </summary>
        public void remove_SetupProxy(__CHttpMain_SetupProxyEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_SetupProxyDelegate != null) 
                                    && (sinkHelper.m_SetupProxyDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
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
        /// Subscribes a SetupAuthenticate handler. The handler gets UserName and Password by ref
        /// and can replace them for the sink's caller.
        /// </summary>
        public void add_SetupAuthenticate(__CHttpMain_SetupAuthenticateEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                ixneLia.__CHttpMain_SinkHelper sinkHelper = new ixneLia.__CHttpMain_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
                sinkHelper.m_dwCookie = pdwCookie;
                sinkHelper.m_SetupAuthenticateDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one SetupAuthenticate subscription per call, unadvising its sink by the cookie
        /// stored at add time.
        /// </summary>
        public void remove_SetupAuthenticate(__CHttpMain_SetupAuthenticateEventHandler value) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < cnt); i = (i + 1)) {
                        ixneLia.__CHttpMain_SinkHelper sinkHelper = ((ixneLia.__CHttpMain_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((sinkHelper.m_SetupAuthenticateDelegate != null) 
                                    && (sinkHelper.m_SetupAuthenticateDelegate.Equals(value) == true))) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((cnt > 1)) {
                                break;
                            }
                            else {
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
        /// Keeps the source object as a connection point container. The cast throws
        /// InvalidCastException if the object does not implement that interface.
        /// </summary>
        public __CHttpMain_EventProvider(object ConnectionPointContainer) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(ConnectionPointContainer));
        }
        /// <summary>
        /// Invokes Object.Finalize on this instance through reflection, then suppresses later
        /// finalization of it.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
