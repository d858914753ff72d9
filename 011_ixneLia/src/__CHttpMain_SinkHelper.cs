/*
 * Receives calls on the __CHttpMain event interface and forwards each to the matching managed
 * delegate, if one is set. The provider creates one instance per subscription and fills one
 * delegate field. Each method here acts for one kind and returns silently for the rest. Ref
 * parameters pass straight through to the handler.
 */
namespace ixneLia {
    /// <summary>
    /// Hidden in the type library; instances come from the provider, because the constructor is
    /// internal.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __CHttpMain_SinkHelper : __CHttpMain {
        /// <summary>
        /// One field per event kind. A sink made by an add method has just one of these set, and
        /// remove methods match on it.
        /// </summary>
        public __CHttpMain_StatusEventHandler m_StatusDelegate;
        public __CHttpMain_OnStopedEventHandler m_OnStopedDelegate;
        public __CHttpMain_OnErrorEventHandler m_OnErrorDelegate;
        public __CHttpMain_CompletedEventHandler m_CompletedDelegate;
        public __CHttpMain_DownLoadReadyEventHandler m_DownLoadReadyDelegate;
        public __CHttpMain_DownLoadSizeEventHandler m_DownLoadSizeDelegate;
        public __CHttpMain_DownLoadCompletedEventHandler m_DownLoadCompletedDelegate;
        public __CHttpMain_SetupProxyEventHandler m_SetupProxyDelegate;
        public __CHttpMain_SetupAuthenticateEventHandler m_SetupAuthenticateDelegate;
        /// <summary>
        /// Cookie returned by Advise; identifies this sink when the provider unadvises it.
        /// </summary>
        public int m_dwCookie;
        internal __CHttpMain_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_StatusDelegate = null;
            this.m_OnStopedDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_CompletedDelegate = null;
            this.m_DownLoadReadyDelegate = null;
            this.m_DownLoadSizeDelegate = null;
            this.m_DownLoadCompletedDelegate = null;
            this.m_SetupProxyDelegate = null;
            this.m_SetupAuthenticateDelegate = null;
        }
        /// <summary>
        /// Passes the int and the string unchanged; without a Status delegate, the call has no
        /// effect.
        /// </summary>
        public void Status(int iCnt, string strMSG) {
            if ((this.m_StatusDelegate != null)) {
                this.m_StatusDelegate(iCnt, strMSG);
            }
        }
        public void OnStoped() {
            if ((this.m_OnStopedDelegate != null)) {
                this.m_OnStopedDelegate();
            }
        }
        public void OnError() {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate();
            }
        }
        public void Completed() {
            if ((this.m_CompletedDelegate != null)) {
                this.m_CompletedDelegate();
            }
        }
        public void DownLoadReady(string strLocalPath, double dSize) {
            if ((this.m_DownLoadReadyDelegate != null)) {
                this.m_DownLoadReadyDelegate(strLocalPath, dSize);
            }
        }
        public void DownLoadSize(double dSize) {
            if ((this.m_DownLoadSizeDelegate != null)) {
                this.m_DownLoadSizeDelegate(dSize);
            }
        }
        public void DownLoadCompleted(string strLocalPath) {
            if ((this.m_DownLoadCompletedDelegate != null)) {
                this.m_DownLoadCompletedDelegate(strLocalPath);
            }
        }
        /// <summary>
        /// Forwards both strings by ref, so values the handler assigns replace ProxyURL and
        /// BypassList in this call's parameters.
        /// </summary>
        public void SetupProxy(ref string ProxyURL, ref string BypassList) {
            if ((this.m_SetupProxyDelegate != null)) {
                this.m_SetupProxyDelegate(ref ProxyURL, ref BypassList);
            }
        }
        /// <summary>
        /// Same by-ref flow as SetupProxy: a handler can assign UserName and Password, and with no
        /// handler both stay as received.
        /// </summary>
        public void SetupAuthenticate(ref string UserName, ref string Password) {
            if ((this.m_SetupAuthenticateDelegate != null)) {
                this.m_SetupAuthenticateDelegate(ref UserName, ref Password);
            }
        }
    }
}
