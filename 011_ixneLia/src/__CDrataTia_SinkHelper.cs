/*
 * Receives OnMessage calls from the COM source and passes the message string to the one stored
 * managed delegate. It does nothing while no delegate is set.
 */
namespace ixneLia {
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __CDrataTia_SinkHelper : __CDrataTia {
        /// <summary>
        /// Set by the provider after Advise; until then, incoming messages are ignored.
        /// </summary>
        public __CDrataTia_OnMessageEventHandler m_OnMessageDelegate;
        /// <summary>
        /// Cookie from Advise; the provider passes it to Unadvise when this sink is removed.
        /// </summary>
        public int m_dwCookie;
        internal __CDrataTia_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnMessageDelegate = null;
        }
        public void OnMessage(string strMsg) {
            if ((this.m_OnMessageDelegate != null)) {
                this.m_OnMessageDelegate(strMsg);
            }
        }
    }
}
